Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ADODB

''' <summary>
''' Form state lives in three fields: estado holds the registros id being audited, db_mantenimiento
''' is the connection for registros, log_opr and the audit copy of zonas, and cargar gates automatic
''' saving. Lookups of tecnicos, operador, particiones, panel and the client's own zonas go through
''' the connection held in dbs. Callers must call carga_db and carga_estado before the form loads,
''' because Frm_mantenimiento_Load reads both.
''' </summary>
Public Class Frm_mantenimiento
    ''' <summary>
    ''' Zero means no record; Load only fills the form when this is greater than 0. The value is
    ''' also written straight into several SQL strings as the id and id_cli filter.
    ''' </summary>
    Dim estado As Integer = 0
    Private db_mantenimiento As ADODB.Connection
    ''' <summary>
    ''' While False, every Leave and CheckedChanged handler that reaches graba_datos writes the
    ''' whole form back to registros, and the zone ticks write their zone. Setting it to True stops
    ''' those writes.
    ''' </summary>
    Friend cargar As Boolean = False

    ''' <summary>
    ''' Builds a command without running it; callers either call Execute or pass it to
    ''' Recordset.Open with the connection argument omitted, since the command already carries
    ''' ActiveConnection. Each value fills the next ? placeholder in order, so the values must be
    ''' listed in the same order as the placeholders.
    ''' </summary>
    Private Function crea_comando(ByVal conexion As ADODB.Connection, ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = conexion
        cmd.CommandText = sql
        For Each valor As String In valores
            ' A Nothing value is bound as an empty string rather than as a null parameter.
            Dim texto As String = If(valor, "")
            ' Every value is bound as an input adVarWChar, whatever the column type. Its declared
            ' size is the text length, but never below 1, so an empty string still gets a positive
            ' size. For example, "ABC" gets size 3 and "" gets size 1.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(texto.Length, 1), texto))
        Next
        Return cmd
    End Function

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Passes the string "mantenimiento" to Frm_tecnicos.carg_var on its default instance
        ' before opening it as a modal dialog.
        Frm_tecnicos.carg_var("mantenimiento")
        Frm_tecnicos.TopLevel = True
        Frm_tecnicos.ShowDialog()

    End Sub

    ''' <summary>
    ''' Resets the header labels, dates, observations, all signal checkboxes and the panel labels.
    ''' It leaves the combo boxes and both list views untouched.
    ''' </summary>
    Friend Sub limpia_crt()
        Try

            Label19.Text = ""
            Label21.Text = ""
            Label18.Text = ""

            ' Now.ToUniversalTime.ToLocalTime is the local current time again, so both pickers get
            ' today's date.
            DateTimePicker1.Text = Format(Now.ToUniversalTime.ToLocalTime, "dd/MM/yyyy")
            DateTimePicker2.Text = Format(Now.ToUniversalTime.ToLocalTime, "dd/MM/yyyy")
            TextBox2.Text = ""

            ' Clearing a checkbox that was checked raises its CheckedChanged, which calls
            ' graba_datos. Because cargar is reset only at the end of this method, whether those
            ' events save depends on the value cargar had on entry.
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
            CheckBox6.Checked = False
            CheckBox7.Checked = False
            CheckBox8.Checked = False
            CheckBox9.Checked = False
            CheckBox10.Checked = False
            CheckBox11.Checked = False
            CheckBox12.Checked = False
            CheckBox13.Checked = False
            CheckBox14.Checked = False
            CheckBox15.Checked = False
            CheckBox16.Checked = False
            CheckBox17.Checked = False
            CheckBox18.Checked = False

            Label28.Text = ""
            Label29.Text = ""
            Label31.Text = ""
            Label32.Text = ""
            Label30.Text = ""
            Label34.Text = ""
            ' From here on, edits made in the form are saved again.
            cargar = False
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form from the registros row whose id is estado, then loads that client's panel
    ''' details. If no row matches, nothing changes.
    ''' </summary>
    Private Sub carga_ctr()
        Try
            Dim rss_reg As New ADODB.Recordset
            rss_reg.Open("select * from registros where id = '" & estado & "'", db_mantenimiento, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If rss_reg.EOF = False Then
                ' Label19 now holds the account number (cuenta). actualiza_cb4, Button1,
                ' actualizar_zonas and Button3 all read it back from this label.
                Label19.Text = rss_reg.Fields("cuenta").Value.ToString
                Label18.Text = rss_reg.Fields("nombre").Value.ToString
                ' graba_datos saves ComboBox2.Text, which is the whole "nombre - id" item string.
                ' A value saved from this form therefore reselects the same item here.
                ComboBox2.Text = rss_reg.Fields("tecnico").Value.ToString
                ' graba_datos stores the dates as yyyy-MM-dd text, which is read back as a date; a
                ' visit not saved yet has none, and the pickers keep today from limpia_crt.
                If IsDate(rss_reg.Fields("fecha_ini").Value.ToString) Then DateTimePicker1.Value = CDate(rss_reg.Fields("fecha_ini").Value.ToString)
                If IsDate(rss_reg.Fields("fecha_fin").Value.ToString) Then DateTimePicker2.Value = CDate(rss_reg.Fields("fecha_fin").Value.ToString)
                TextBox2.Text = rss_reg.Fields("observaciones").Value.ToString
                ' Each flag follows the same rule: a DB null becomes unchecked, and any other
                ' value is converted to Boolean. graba_datos writes these columns as the text
                ' 'True' or 'False'.
                If IsDBNull(rss_reg.Fields("falla_ac_r").Value) = False Then
                    ' Each assignment that changes Checked raises that checkbox's CheckedChanged,
                    ' which calls graba_datos. The write is skipped only while cargar is True.
                    CheckBox3.Checked = rss_reg.Fields("falla_ac_r").Value
                Else
                    CheckBox3.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("falla_ac_v").Value) = False Then
                    CheckBox4.Checked = rss_reg.Fields("falla_ac_v").Value
                Else
                    CheckBox4.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("falla_bateria_r").Value) = False Then
                    CheckBox5.Checked = rss_reg.Fields("falla_bateria_r").Value
                Else
                    CheckBox5.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("falla_bateria_v").Value) = False Then
                    CheckBox6.Checked = rss_reg.Fields("falla_bateria_v").Value
                Else
                    CheckBox6.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("eventos_linea_r").Value) = False Then
                    CheckBox7.Checked = rss_reg.Fields("eventos_linea_r").Value
                Else
                    CheckBox7.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("eventos_linea_v").Value) = False Then
                    CheckBox8.Checked = rss_reg.Fields("eventos_linea_v").Value
                Else
                    CheckBox8.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("eventos_red_r").Value) = False Then
                    CheckBox9.Checked = rss_reg.Fields("eventos_red_r").Value
                Else
                    CheckBox9.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("eventos_red_v").Value) = False Then
                    CheckBox10.Checked = rss_reg.Fields("eventos_red_v").Value
                Else
                    CheckBox10.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("dls_linea_r").Value) = False Then
                    CheckBox11.Checked = rss_reg.Fields("dls_linea_r").Value
                Else
                    CheckBox11.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("dls_linea_v").Value) = False Then
                    CheckBox12.Checked = rss_reg.Fields("dls_linea_v").Value
                Else
                    CheckBox12.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("dls_red_r").Value) = False Then
                    CheckBox13.Checked = rss_reg.Fields("dls_red_r").Value
                Else
                    CheckBox13.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("dls_red_v").Value) = False Then
                    CheckBox14.Checked = rss_reg.Fields("dls_red_v").Value
                Else
                    CheckBox14.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("dialer_r").Value) = False Then
                    CheckBox15.Checked = rss_reg.Fields("dialer_r").Value
                Else
                    CheckBox15.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("dialer_v").Value) = False Then
                    CheckBox16.Checked = rss_reg.Fields("dialer_v").Value
                Else
                    CheckBox16.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("falla_sirena_r").Value) = False Then
                    CheckBox17.Checked = rss_reg.Fields("falla_sirena_r").Value
                Else
                    CheckBox17.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("falla_sirena_v").Value) = False Then
                    CheckBox18.Checked = rss_reg.Fields("falla_sirena_v").Value
                Else
                    CheckBox18.Checked = False
                End If
                If IsDBNull(rss_reg.Fields("culminado").Value) = False Then
                    CheckBox19.Checked = rss_reg.Fields("culminado").Value
                Else
                    CheckBox19.Checked = False
                End If

                ' Runs last, with the account just read, so the Panel group matches this record.
                carga_panel(rss_reg.Fields("cuenta").Value.ToString)
            End If
            rss_reg.Close()
            rss_reg = Nothing

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' db_mantenimiento ends up referring to the caller's connection object itself, so the form
    ''' shares that open connection. The object created on the first line is replaced at once.
    ''' </summary>
    Friend Sub carga_db(ByVal dbs_mant As ADODB.Connection)
        Try
            db_mantenimiento = New ADODB.Connection
            db_mantenimiento = dbs_mant
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before the form is shown, because Load decides whether to populate the form
    ''' from this value.
    ''' </summary>
    Friend Sub carga_estado(ByVal estado_man As Integer)
        estado = estado_man
    End Sub


    ''' <summary>
    ''' Lists the operator log for the record whose id is shown in Label21. The query sorts by fecha
    ''' ascending, then hora descending within each day. For example, entries at 2024-01-02 09:00
    ''' and 2024-01-02 15:00 list as 15:00 first, and any earlier day comes before both.
    ''' </summary>
    Private Sub carga_opr_reg()
        Try
            ListView1.Items.Clear()
            Dim rs_back As New Recordset
            rs_back.Open(crea_comando(db_mantenimiento, "select * from log_opr where id_cli = ? order by fecha,hora desc", Label21.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Dim item As ListViewItem
            Do While rs_back.EOF = False
                item = ListView1.Items.Add(rs_back.Fields("fecha").Value.ToString)
                ' The argument to SubItems.Add only becomes placeholder text, and .Text overwrites
                ' it at once. Sub-items are stored in call order, so Hora is sub-item 1 and
                ' Operador is sub-item 2.
                item.SubItems.Add(1).Text = rs_back.Fields("hora").Value.ToString
                item.SubItems.Add(2).Text = rs_back.Fields("operador").Value.ToString
                rs_back.MoveNext()
            Loop
            rs_back.Close()
            rs_back = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The order matters. Both combos are filled before carga_ctr so the stored technician can be
    ''' matched. Label21 is set before carga_opr_reg reads it. actualiza_cb4 runs after carga_ctr
    ''' because it filters partitions by the account that carga_ctr puts in Label19.
    ''' </summary>
    Private Sub Frm_mantenimiento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            actualiza_cb2()
            actualiza_cb3()
            If estado > 0 Then
                Label21.Text = estado
                carga_ctr()
            End If

            actualiza_cb4()
            carga_opr_reg()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the technician combo. Each item has the form "nombre - id", and an empty first item
    ''' lets the user choose no technician.
    ''' </summary>
    Friend Sub actualiza_cb2()
        Try
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("")
            Dim rss_trabajo As New ADODB.Recordset
            ' A station number above 0 limits the list to that station's technicians; otherwise
            ' every technician is listed.
            If var_estacion > 0 Then
                rss_trabajo.Open(crea_comando(dbs, "select * from tecnicos where estacion = ?", CStr(var_estacion)), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                rss_trabajo.Open("select * from tecnicos", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            Do While rss_trabajo.EOF = False
                ComboBox2.Items.Add(rss_trabajo.Fields("nombre").Value.ToString & " - " & rss_trabajo.Fields("id").Value.ToString)
                rss_trabajo.MoveNext()
            Loop
            rss_trabajo.Close()
            rss_trabajo = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the operator-in-charge combo with names only, plus an empty first item. Button1 stores
    ''' the chosen name as it appears here.
    ''' </summary>
    Friend Sub actualiza_cb3()
        Try
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("")
            Dim rss_trabajo As New ADODB.Recordset
            If var_estacion > 0 Then
                rss_trabajo.Open(crea_comando(dbs, "select * from operador where estacion = ?", CStr(var_estacion)), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                rss_trabajo.Open("select * from operador", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            Do While rss_trabajo.EOF = False
                ComboBox3.Items.Add(rss_trabajo.Fields("nombre").Value.ToString)
                rss_trabajo.MoveNext()
            Loop
            rss_trabajo.Close()
            rss_trabajo = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the partition combo for the account in Label19. Items have the form "particion -
    ''' num_part" and are sorted by num_part. If Label19 is empty, only the blank item is added.
    ''' </summary>
    Private Sub actualiza_cb4()
        Try
            ComboBox4.Items.Clear()
            ComboBox4.Items.Add("")
            Dim rss_trabajo As New ADODB.Recordset
            rss_trabajo.Open(crea_comando(dbs, "select num_part,cuenta_mst,particion from particiones where cuenta_mst = ? order by num_part asc", Label19.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Do While rss_trabajo.EOF = False
                ComboBox4.Items.Add(rss_trabajo.Fields("particion").Value.ToString & " - " & rss_trabajo.Fields("num_part").Value.ToString)
                rss_trabajo.MoveNext()
            Loop
            rss_trabajo.Close()
            rss_trabajo = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds an operator log entry for the operator chosen in ComboBox3, stamped with the current
    ''' local date and time, then reloads ListView1.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If ComboBox3.Text <> "" Then
                Dim res As String
                If idioma = "English" Then
                    res = MsgBox("Want to Create the Record?", MsgBoxStyle.YesNo, "Remove")
                ElseIf idioma = "Español" Then
                    res = MsgBox("Desea Crear el Registro?", MsgBoxStyle.YesNo, "Eliminar")
                End If
                If res = MsgBoxResult.Yes Then
                    ' Date and time are written as yyyy-MM-dd and HH:mm:ss text. The three ?
                    ' placeholders take, in order, the operator name, the account from Label19 and
                    ' the record id from Label21.
                    crea_comando(db_mantenimiento, "insert into log_opr(operador,fecha,hora,cuenta_mst,id_cli)values(?,'" & Format(Now.ToUniversalTime.ToLocalTime, "yyyy-MM-dd") & "','" & Format(Now.ToUniversalTime.ToLocalTime, "HH:mm:ss") & "',?,?)", ComboBox3.Text, Label19.Text, Label21.Text).Execute()
                    carga_opr_reg()
                End If
            Else
                If idioma = "English" Then
                    MsgBox("Choose a Operator", MsgBoxStyle.YesNo, "Error")
                ElseIf idioma = "Español" Then
                    MsgBox("Elija un Operador", MsgBoxStyle.YesNo, "Error")
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Recolours the focused ListView2 row from the zone's stored test flags. When evt is
    ''' "correccion", it also refreshes the Correccion column. The CheckBox handlers pass "", so
    ''' they only recolour.
    ''' </summary>
    Private Sub carga_color(ByVal id_z As String, ByVal evt As String)
        Try
            Dim rss_reg As New ADODB.Recordset
            rss_reg.Open(crea_comando(db_mantenimiento, "select id,prueba_r,prueba_v,correccion from zonas where id = ?", id_z), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If rss_reg.EOF = False Then
                If evt = "correccion" Then
                    ListView2.FocusedItem.SubItems(2).Text = rss_reg.Fields("correccion").Value.ToString
                End If

                ' The colour rules match actualiza_lv_part. prueba_r "True" gives red. prueba_r
                ' "True" and prueba_v "True" together give blue. prueba_r set to any other text
                ' gives black. A null or empty prueba_r leaves the colour unchanged. For example,
                ' prueba_r "False" with prueba_v "True" shows black, because prueba_v is looked at
                ' only when prueba_r is "True".
                If IsDBNull(rss_reg.Fields("prueba_r").Value) = False Then
                    If rss_reg.Fields("prueba_r").Value.ToString <> "" Then
                        If rss_reg.Fields("prueba_r").Value.ToString = "True" Then
                            ListView2.FocusedItem.ForeColor = Color.Red
                            ListView2.FocusedItem.SubItems(1).ForeColor = Color.Red
                            ListView2.FocusedItem.SubItems(2).ForeColor = Color.Red
                            ListView2.FocusedItem.SubItems(3).ForeColor = Color.Red
                            If IsDBNull(rss_reg.Fields("prueba_v").Value) = False Then
                                If rss_reg.Fields("prueba_v").Value.ToString <> "" Then
                                    If rss_reg.Fields("prueba_v").Value.ToString = "True" Then
                                        ListView2.FocusedItem.ForeColor = Color.Blue
                                        ListView2.FocusedItem.SubItems(1).ForeColor = Color.Blue
                                        ListView2.FocusedItem.SubItems(2).ForeColor = Color.Blue
                                        ListView2.FocusedItem.SubItems(3).ForeColor = Color.Blue
                                    End If
                                End If
                            End If
                        Else
                            ListView2.FocusedItem.ForeColor = Color.Black
                            ListView2.FocusedItem.SubItems(1).ForeColor = Color.Black
                            ListView2.FocusedItem.SubItems(2).ForeColor = Color.Black
                            ListView2.FocusedItem.SubItems(3).ForeColor = Color.Black
                        End If
                    End If
                End If
            End If
            rss_reg.Close()
            rss_reg = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the received flag for the selected zone as the text of Checked ("True" or "False"),
    ''' then recolours that row.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Try
            ' The zone id is taken from sub-item 3, the hidden id column that actualiza_lv_part
            ' fills.
            If ListView2.Items.Count > 0 And cargar = False Then
                If ListView2.SelectedItems.Count > 0 Then
                    Dim id_z As String = ListView2.FocusedItem.SubItems(3).Text
                    crea_comando(db_mantenimiento, "update zonas set prueba_r = '" & CheckBox1.Checked.ToString & "' where id = ?", id_z).Execute()
                    carga_color(id_z, "")
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Same as CheckBox1 but for the confirmed flag, prueba_v. The row only turns blue if prueba_r
    ''' is also "True".
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        Try
            If ListView2.Items.Count > 0 And cargar = False Then
                If ListView2.SelectedItems.Count > 0 Then
                    Dim id_z As String = ListView2.FocusedItem.SubItems(3).Text
                    crea_comando(db_mantenimiento, "update zonas set prueba_v = '" & CheckBox2.Checked.ToString & "' where id = ?", id_z).Execute()
                    carga_color(id_z, "")
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the panel brand, model, version, install date, phone number and IP address for the
    ''' account. Null columns show as empty. If the account has no panel row, the labels keep their
    ''' previous text.
    ''' </summary>
    Private Sub carga_panel(ByVal cuenta As String)
        Dim rss_panel As Recordset
        Try
            rss_panel = New ADODB.Recordset
            rss_panel.Open(crea_comando(dbs, "select cuenta_mst,marca,modelo,version,numero,direccion_ip,fecha_inst from panel where cuenta_mst = ?", cuenta), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If rss_panel.EOF = False Then
                If IsDBNull(rss_panel.Fields("marca").Value) = False Then
                    Label28.Text = rss_panel.Fields("marca").Value.ToString
                Else
                    Label28.Text = ""
                End If
                If IsDBNull(rss_panel.Fields("modelo").Value) = False Then
                    Label29.Text = rss_panel.Fields("modelo").Value.ToString
                Else
                    Label29.Text = ""
                End If
                If IsDBNull(rss_panel.Fields("version").Value) = False Then
                    Label30.Text = rss_panel.Fields("version").Value.ToString
                Else
                    Label30.Text = ""
                End If
                If IsDBNull(rss_panel.Fields("fecha_inst").Value) = False Then
                    Label34.Text = rss_panel.Fields("fecha_inst").Value.ToString
                Else
                    Label34.Text = ""
                End If
                If IsDBNull(rss_panel.Fields("numero").Value) = False Then
                    Label31.Text = rss_panel.Fields("numero").Value.ToString
                Else
                    Label31.Text = ""
                End If
                If IsDBNull(rss_panel.Fields("direccion_ip").Value) = False Then
                    Label32.Text = rss_panel.Fields("direccion_ip").Value.ToString
                Else
                    Label32.Text = ""
                End If
            End If

            ' State greater than 0 means the recordset is open, so Close is only called on an open
            ' one. The same cleanup is repeated in Catch so a failed read does not leave the
            ' recordset open.
            If rss_panel Is Nothing = False Then
                If rss_panel.State > 0 Then rss_panel.Close()
                rss_panel = Nothing
            End If
        Catch ex As Exception
            ' Errors here are cleared without a message, unlike the other loaders.
            Err.Clear()
            If rss_panel Is Nothing = False Then
                If rss_panel.State > 0 Then rss_panel.Close()
                rss_panel = Nothing
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Rewrites every editable field of the registros row with id estado in one UPDATE. Each call
    ''' sends the full current state of the form, not only the control that changed.
    ''' </summary>
    Private Sub graba_datos()
        Try
            If cargar = False Then

                ' Value is formatted instead of Text, so the stored date is always yyyy-MM-dd
                ' whatever the picker's display format.
                Dim fecha_n01 As String = Format(DateTimePicker1.Value, "yyyy-MM-dd")
                Dim fecha_n02 As String = Format(DateTimePicker2.Value, "yyyy-MM-dd")
                ' Each checkbox is concatenated as its Boolean text, so a column receives 'True'
                ' or 'False'. Only tecnico and observaciones are bound parameters, in that order.
                crea_comando(db_mantenimiento, "update registros set tecnico = ?, observaciones = ?, eventos_linea_r = '" & CheckBox7.Checked & "', eventos_linea_v = '" & CheckBox8.Checked & "', eventos_red_r ='" & CheckBox9.Checked & "', eventos_red_v = '" & CheckBox10.Checked & "', falla_bateria_r = '" & CheckBox5.Checked & "', falla_bateria_v = '" & CheckBox6.Checked & "', falla_ac_r = '" & CheckBox3.Checked & "', falla_ac_v = '" & CheckBox4.Checked & "', dls_linea_r = '" & CheckBox11.Checked & "', dls_linea_v = '" & CheckBox12.Checked & "', dls_red_r = '" & CheckBox13.Checked & "', dls_red_v = '" & CheckBox14.Checked & "', dialer_r= '" & CheckBox15.Checked & "', dialer_v = '" & CheckBox16.Checked & "', falla_sirena_r = '" & CheckBox17.Checked & "', falla_sirena_v = '" & CheckBox18.Checked & "', culminado = '" & CheckBox19.Checked & "', fecha_ini = '" & fecha_n01 & "', fecha_fin = '" & fecha_n02 & "' where id = " & estado, ComboBox2.Text, TextBox2.Text).Execute()

            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Observations, technician and dates are saved when the control loses focus rather than on
    ''' every change.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        graba_datos()
    End Sub

    Private Sub ComboBox2_Leave(sender As Object, e As EventArgs) Handles ComboBox2.Leave
        graba_datos()
    End Sub

    Private Sub DateTimePicker1_Leave(sender As Object, e As EventArgs) Handles DateTimePicker1.Leave
        graba_datos()
    End Sub

    Private Sub DateTimePicker2_Leave(sender As Object, e As EventArgs) Handles DateTimePicker2.Leave
        graba_datos()
    End Sub

    ''' <summary>
    ''' The signal checkboxes 3 to 18 save as soon as they change. They pair as received and
    ''' confirmed for each signal row in the Adicionales box.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox7.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox8.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox9_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox9.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox10_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox10.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox11_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox11.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox12.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox13_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox13.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox14_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox14.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox15_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox15.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox16_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox16.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox17_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox17.CheckedChanged
        graba_datos()
    End Sub

    Private Sub CheckBox18_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox18.CheckedChanged
        graba_datos()
    End Sub

    ''' <summary>
    ''' The end-date picker is visible only while the job is marked finished. graba_datos still
    ''' saves its Value either way.
    ''' </summary>
    Private Sub CheckBox19_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox19.CheckedChanged
        If CheckBox19.Checked = True Then
            DateTimePicker2.Visible = True
        Else
            DateTimePicker2.Visible = False
        End If
        graba_datos()
    End Sub

    ''' <summary>
    ''' Letters, digits, control keys such as Backspace, and separators such as space are let
    ''' through. Symbols outside these groups are blocked.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' e.Handled is still False here, so each comparison is True exactly when KeyChar is
            ' that quote character. As a result, ' and " are blocked and all other punctuation is
            ' allowed.
            If e.Handled = Not (e.KeyChar = "'"c) Then
                e.Handled = True
            ElseIf e.Handled = Not (e.KeyChar = ControlChars.Quote) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        ' The text is passed through valida_textbox on every change, and whatever it returns
        ' replaces the box content.
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        Try
            ' Choosing the blank item does not reload, so ListView2 keeps the zones of the
            ' previously chosen partition.
            If ComboBox4.Text <> "" Then
                actualiza_lv_part()
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads ListView2 with this record's audit zones (id_cli = estado) for the chosen partition,
    ''' sorted by zona. The columns are zone, description, correction and the hidden id used by
    ''' every handler.
    ''' </summary>
    Private Sub actualiza_lv_part()
        Try
            Dim part As String
            Dim item As ListViewItem
            Dim rs_base As Recordset

            ListView2.Items.Clear()
            ' The partition number is the last three characters of the combo text. For example,
            ' "PLANTA ALTA - 001" gives "001", so the number is read correctly when num_part is
            ' three characters long.
            part = Microsoft.VisualBasic.Right(ComboBox4.Text, 3)


            rs_base = New ADODB.Recordset
            rs_base.Open(crea_comando(db_mantenimiento, "select * from zonas where id_cli = '" & estado & "' and num_part = ? order by zona asc", part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Do While rs_base.EOF = False
                ' Rows with a null zona are skipped entirely.
                If IsDBNull(rs_base.Fields("zona").Value) = False Then
                    item = ListView2.Items.Add(rs_base.Fields("zona").Value.ToString)
                    item.SubItems.Add(1).Text = rs_base.Fields("descripcion").Value.ToString
                    If IsDBNull(rs_base.Fields("correccion").Value) = False Then
                        If rs_base.Fields("correccion").Value.ToString <> "" Then
                            ' Null and empty corrections both show as an empty cell. This keeps
                            ' four sub-items on every row, so SubItems(3) always exists.
                            item.SubItems.Add(2).Text = rs_base.Fields("correccion").Value.ToString
                        Else
                            item.SubItems.Add(2).Text = ""
                        End If
                    Else
                        item.SubItems.Add(2).Text = ""
                    End If

                    item.SubItems.Add(3).Text = rs_base.Fields("id").Value.ToString
                    ' Same colour rules as carga_color: red when received, blue when also
                    ' confirmed, black when the received flag has other text.
                    If IsDBNull(rs_base.Fields("prueba_r").Value) = False Then
                        If rs_base.Fields("prueba_r").Value.ToString <> "" Then
                            If rs_base.Fields("prueba_r").Value.ToString = "True" Then
                                item.ForeColor = Color.Red
                                item.SubItems(1).ForeColor = Color.Red
                                item.SubItems(2).ForeColor = Color.Red
                                item.SubItems(3).ForeColor = Color.Red
                                If IsDBNull(rs_base.Fields("prueba_v").Value) = False Then
                                    If rs_base.Fields("prueba_v").Value.ToString <> "" Then
                                        If rs_base.Fields("prueba_v").Value.ToString = "True" Then
                                            item.ForeColor = Color.Blue
                                            item.SubItems(1).ForeColor = Color.Blue
                                            item.SubItems(2).ForeColor = Color.Blue
                                            item.SubItems(3).ForeColor = Color.Blue
                                        End If
                                    End If
                                End If
                            Else
                                item.ForeColor = Color.Black
                                item.SubItems(1).ForeColor = Color.Black
                                item.SubItems(2).ForeColor = Color.Black
                                item.SubItems(3).ForeColor = Color.Black
                            End If
                        End If
                    End If
                    item = Nothing
                End If


                rs_base.MoveNext()
            Loop
            If rs_base Is Nothing = False Then
                If rs_base.State > 0 Then
                    rs_base.Close()
                End If
                rs_base = Nothing
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the selected zone's stored flags into CheckBox1 and CheckBox2. A null, empty or
    ''' non-"True" value shows as unchecked.
    ''' </summary>
    Private Sub ListView2_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListView2.ItemSelectionChanged

        Try
            If ListView2.Items.Count > 0 Then
                ' This event also fires when a row is deselected; the count check skips those
                ' events.
                If ListView2.SelectedItems.Count > 0 Then
                    Dim id_zon As String = ListView2.FocusedItem.SubItems(3).Text
                    Dim rs_base As Recordset
                    rs_base = New ADODB.Recordset
                    rs_base.Open(crea_comando(db_mantenimiento, "select * from zonas where id = ?", id_zon), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If rs_base.EOF = False Then
                        If IsDBNull(rs_base.Fields("prueba_r").Value) = False Then
                            If rs_base.Fields("prueba_r").Value.ToString <> "" Then
                                If rs_base.Fields("prueba_r").Value.ToString = "True" Then
                                    ' Changing Checked here raises CheckBox1_CheckedChanged, which
                                    ' writes the same value back to the zone and recolours the
                                    ' row. The same happens for CheckBox2 below.
                                    CheckBox1.Checked = True
                                Else
                                    CheckBox1.Checked = False
                                End If
                            Else
                                CheckBox1.Checked = False
                            End If
                        Else
                            CheckBox1.Checked = False
                        End If

                        If IsDBNull(rs_base.Fields("prueba_v").Value) = False Then
                            If rs_base.Fields("prueba_v").Value.ToString <> "" Then
                                If rs_base.Fields("prueba_v").Value.ToString = "True" Then
                                    CheckBox2.Checked = True
                                Else
                                    CheckBox2.Checked = False
                                End If
                            Else
                                CheckBox2.Checked = False
                            End If
                        Else
                            CheckBox2.Checked = False
                        End If


                    End If
                    rs_base.Close()
                    rs_base = Nothing
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the form's reference is dropped. The connection object received in carga_db is not
    ''' closed here.
    ''' </summary>
    Private Sub Frm_mantenimiento_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            If db_mantenimiento Is Nothing = False Then
                db_mantenimiento = Nothing
            End If
        Catch ex As Exception
            Err.Clear()

        End Try
    End Sub

    ''' <summary>
    ''' Brings the audit copy of the zones for the current account and partition into line with the
    ''' client's zones in dbs. The first pass adds zones missing from the copy. The second pass
    ''' marks zones that are gone and updates renamed ones, and the list is reloaded at the end.
    ''' </summary>
    Private Sub actualizar_zonas()
        Try
            Dim obs As String = ""
            Dim part As String
            part = Microsoft.VisualBasic.Right(ComboBox4.Text, 3)
            Dim rs_base As ADODB.Recordset
            Dim rs_base_cli As ADODB.Recordset

            rs_base = New ADODB.Recordset
            ' The source rows are the client's zones for the account in Label19 and the selected
            ' partition.
            rs_base.Open(crea_comando(dbs, "select * from zonas where cuenta_mst = ? and num_part = ?", Label19.Text, part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Do While rs_base.EOF = False
                Try
                    If idioma = "English" Then
                        obs = "ADDED ZONE"
                    Else
                        obs = "ZONA AGREGADA"
                    End If
                    ' Inserts only if no audit row already has the same zona, cuenta_mst, num_part
                    ' and id_cli, so running the sync again adds no duplicates. The eight values
                    ' fill zona, cuenta_mst, num_part, descripcion and correccion, then the three
                    ' existence-check values. The record id goes in as text.
                    crea_comando(db_mantenimiento, "insert into zonas (zona,cuenta_mst,num_part,descripcion,id_cli,correccion)select * from (select ? as z1,? as z2,? as a,? as z4,'" & estado & "' as z5,? as z6) as tmp where not exists (select * from zonas where zona = ? and cuenta_mst = ? and num_part = ? and id_cli = '" & estado & "')limit 1", rs_base.Fields("zona").Value.ToString, rs_base.Fields("cuenta_mst").Value.ToString, rs_base.Fields("num_part").Value.ToString, rs_base.Fields("descripcion").Value.ToString, obs, rs_base.Fields("zona").Value.ToString, rs_base.Fields("cuenta_mst").Value.ToString, rs_base.Fields("num_part").Value.ToString).Execute()
                    obs = ""
                Catch ex As Exception
                    ' A failed insert is ignored so the remaining zones are still processed.
                    Err.Clear()
                End Try

                rs_base.MoveNext()
            Loop
            rs_base.Close()
            rs_base = Nothing

            Try
                Dim rs_base_mant As ADODB.Recordset
                Dim id_db As Double
                rs_base_mant = New ADODB.Recordset
                ' Second pass: each audit zone of this record is looked up in the client's zones
                ' by account, partition and zone number.
                rs_base_mant.Open(crea_comando(db_mantenimiento, "select * from zonas where cuenta_mst = ? and num_part = ? and id_cli = '" & estado & "'", Label19.Text, Microsoft.VisualBasic.Right(ComboBox4.Text, 3)), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                Do While rs_base_mant.EOF = False
                    id_db = Val(rs_base_mant.Fields("id").Value.ToString)
                    rs_base_cli = New ADODB.Recordset
                    rs_base_cli.Open(crea_comando(dbs, "select * from zonas where cuenta_mst = ? and num_part = ? and zona = ?", rs_base_mant.Fields("cuenta_mst").Value.ToString, rs_base_mant.Fields("num_part").Value.ToString, rs_base_mant.Fields("zona").Value.ToString), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    ' The zone no longer exists for the client. Its correccion becomes "ZONA
                    ' ELIMINADA - " plus the description it had, and its description is kept.
                    If rs_base_cli.EOF = True Then
                        If idioma = "English" Then
                            obs = "DELETED ZONE - " & rs_base_mant.Fields("descripcion").Value.ToString
                        Else
                            obs = "ZONA ELIMINADA - " & rs_base_mant.Fields("descripcion").Value.ToString
                        End If
                        crea_comando(db_mantenimiento, "update zonas set correccion = ? where id = " & id_db, obs).Execute()
                        obs = ""
                    ElseIf rs_base_mant.Fields("descripcion").Value.ToString <> rs_base_cli.Fields("descripcion").Value.ToString Then
                        ' An existing non-empty correction is kept rather than overwritten. A zone
                        ' added in the first pass therefore keeps "ZONA AGREGADA" even if it is
                        ' renamed later.
                        If IsDBNull(rs_base_mant.Fields("correccion").Value) = False Then
                            If rs_base_mant.Fields("correccion").Value.ToString <> "" Then
                                obs = rs_base_mant.Fields("correccion").Value.ToString
                            End If
                        End If
                        If obs = "" Then
                            If idioma = "English" Then
                                obs = "UPDATED ZONE - " & rs_base_mant.Fields("descripcion").Value.ToString
                            Else
                                obs = "ZONA ACTUALIZADA - " & rs_base_mant.Fields("descripcion").Value.ToString
                            End If

                        End If
                        crea_comando(db_mantenimiento, "update zonas set descripcion = ?, correccion = ? where id = " & id_db, rs_base_cli.Fields("descripcion").Value.ToString, obs).Execute()
                        obs = ""
                    End If
                    ' obs is emptied on every path so a message never carries over to the next
                    ' zone.
                    obs = ""
                    rs_base_cli.Close()
                    rs_base_cli = Nothing
                    rs_base_mant.MoveNext()
                Loop
                rs_base_mant.Close()
                rs_base_mant = Nothing
            Catch ex As Exception
                Err.Clear()
            End Try
            obs = ""
            ' Refreshes ListView2 so the new rows and corrections are shown.
            actualiza_lv_part()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the zone editor for the account and partition as a modal dialog. Once it closes, the
    ''' sync runs, so edits made there appear in the audit list straight away.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            If ComboBox4.Text <> "" Then
                frm_zonas.cargar_zonas(Label19.Text, Microsoft.VisualBasic.Right(ComboBox4.Text, 3))
                frm_zonas.ShowDialog()
                actualizar_zonas()
            Else
                If idioma = "English" Then
                    MsgBox("Select Partition")
                Else
                    MsgBox("Elija Particion")
                End If
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same rename rule as the second pass of actualizar_zonas. If the audit zone's
    ''' description differs from descripcion, it returns the existing non-empty correction, or else
    ''' "UPDATED ZONE  - " or "ZONA ACTUALIZADA - " plus the old description. In every other case
    ''' the function returns Nothing.
    ''' </summary>
    Private Function verificar_cambios_act(ByVal zona As String, ByVal descripcion As String, ByVal cuenta_cli As String, ByVal id_cli As Integer, ByVal num_part As String) As String
        Try
            Dim val_obs As String = ""
            Dim rs_base_mant As ADODB.Recordset
            Dim obs_val As String = ""
            rs_base_mant = New ADODB.Recordset
            rs_base_mant.Open(crea_comando(db_mantenimiento, "select * from zonas where zona = ? and id_cli = " & id_cli & " and cuenta_mst = ? and num_part = ?", zona, cuenta_cli, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If rs_base_mant.EOF = False Then
                If rs_base_mant.Fields("descripcion").Value.ToString <> descripcion Then
                    val_obs = rs_base_mant.Fields("correccion").Value.ToString
                    If IsDBNull(rs_base_mant.Fields("correccion").Value) = False Then
                        If rs_base_mant.Fields("correccion").Value.ToString <> "" Then
                            rs_base_mant.Close()
                            rs_base_mant = Nothing
                            Return val_obs
                        End If
                    End If
                    obs_val = rs_base_mant.Fields("descripcion").Value.ToString
                    rs_base_mant.Close()
                    rs_base_mant = Nothing
                    If idioma = "English" Then
                        Return "UPDATED ZONE  - " & obs_val
                    Else
                        Return "ZONA ACTUALIZADA - " & obs_val
                    End If

                End If
            End If
            rs_base_mant.Close()
            rs_base_mant = Nothing
        Catch ex As Exception
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Runs the same sync as Button3 without opening the zone editor, using whatever partition is
    ''' currently selected.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            actualizar_zonas()
        Catch ex As Exception
            Err.Clear()
        End Try

    End Sub


    ''' <summary>
    ''' After confirmation, empties the correction of the selected zone and reloads the list. The
    ''' reload drops the current selection.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If ListView2.Items.Count > 0 Then
                If ListView2.SelectedItems.Count > 0 Then
                    Dim res As Integer = MsgBox("Delete", MsgBoxStyle.YesNo, "Borrar Correccion ??")
                    If res = MsgBoxResult.Yes Then
                        Dim id_zon As String = ListView2.FocusedItem.SubItems(3).Text
                        ' The column is set to an empty string, not null. actualiza_lv_part shows
                        ' both the same way.
                        crea_comando(db_mantenimiento, "update zonas set correccion = '' where id = ?", id_zon).Execute()
                        actualiza_lv_part()
                    End If

                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
