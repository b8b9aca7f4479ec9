Imports ADODB

''' <summary>
''' Holds a checkable list of partitions and applies one setting, chosen earlier through
''' cargar_evento, to every ticked row when Salir is clicked. Each row keeps the account in Text,
''' then the account name, partition number and partition name in SubItems 1 to 3, and every apply
''' method reads those same positions. The values being applied are never stored here; they are read
''' at apply time from the controls of frm_emergentes, frm_usr, frm_zonas, frm_client and
''' frm_horarios, so those forms must still hold the operator's input when this dialog closes.
''' </summary>
Public Class frm_aplicar_horarios

    ''' <summary>
    ''' Partition recordset used while filling the list; cargar_evento sets it back to Nothing after
    ''' each pass, so it is only still open here when an exception interrupted the fill.
    ''' </summary>
    Private rst_part As Recordset
    ''' <summary>
    ''' Event key set by cargar_evento and matched by Salir to pick the apply method; while it stays
    ''' empty or holds an unknown key, Salir applies nothing and just closes.
    ''' </summary>
    Private evento_local As String = ""

    ''' <summary>
    ''' Doubles every apostrophe so a value can sit inside a single-quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil; text values built into SQL in this class go through it, except Boolean
    ''' strings, which can only be True or False.
    ''' </summary>
    Private Function texto_sql(valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    ''' <summary>
    ''' Salir also applies the setting: with at least one row ticked it asks a Yes/No question
    ''' worded for the current event and language, runs the matching method on Yes, and closes the
    ''' form in every case, so answering No discards the selection.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        If ListView1.Items.Count > 0 Then
            If ListView1.CheckedItems.Count > 0 Then
                Dim aviso As String = ""
                If evento_local = "horarios" Then
                    If idioma = "English" Then
                        aviso = "The Schedules of the selected Accounts will be modified"
                    Else
                        aviso = "Los Horarios de las Cuentas seleccionadas serán Modificados"
                    End If
                    Dim respuesta As String = MsgBox(aviso, MsgBoxStyle.YesNo)
                    If respuesta = vbYes Then
                        aplicar_horarios()
                    End If
                ElseIf evento_local = "inactividad" Then
                    If idioma = "English" Then
                        aviso = "The Inactivity of the selected Accounts will be modified"
                    Else
                        aviso = "La Inactividad de las Cuentas seleccionadas será Modificada"
                    End If
                    Dim respuesta As String = MsgBox(aviso, MsgBoxStyle.YesNo)
                    If respuesta = vbYes Then
                        inactividad()
                    End If
                ElseIf evento_local = "autotest" Then
                    If idioma = "English" Then
                        aviso = "The Autotest of the selected Accounts will be modified"
                    Else
                        aviso = "Los Autotest de las Cuentas seleccionadas serán Modificados"
                    End If
                    Dim respuesta As String = MsgBox(aviso, MsgBoxStyle.YesNo)
                    If respuesta = vbYes Then
                        auto_test()
                    End If
                ElseIf evento_local = "usuarios" Then
                    If idioma = "English" Then
                        aviso = "The User of the selected Accounts will be modified"
                    Else
                        aviso = "El Usuario de las Cuentas seleccionadas será Modificado"
                    End If
                    Dim respuesta As String = MsgBox(aviso, MsgBoxStyle.YesNo)
                    If respuesta = vbYes Then
                        usuarios()
                    End If
                ElseIf evento_local = "zonas" Then
                    If idioma = "English" Then
                        aviso = "The Zone of the selected Accounts will be modified"
                    Else
                        aviso = "La Zona de las Cuentas seleccionadas será Modificada"
                    End If
                    Dim respuesta As String = MsgBox(aviso, MsgBoxStyle.YesNo)
                    If respuesta = vbYes Then
                        zonas()
                    End If
                ElseIf evento_local = "emergentes" Then
                    If idioma = "English" Then
                        aviso = "Emegent Number of the selected Accounts will be modified"
                    Else
                        aviso = "El Numero Emergente de las Cuentas seleccionadas será Modificado"
                    End If
                    Dim respuesta As String = MsgBox(aviso, MsgBoxStyle.YesNo)
                    If respuesta = vbYes Then
                        emergentes()
                    End If
                End If
            End If
        End If
        ' Each apply method catches its own exceptions, so the form still closes after a failed
        ' apply.
        Close()
    End Sub

    ''' <summary>
    ''' Adds or edits one emergency number on every ticked account, copying the row focused in
    ''' frm_emergentes.ListView1, whose SubItems 1 to 5 give number, name, relation, priority and
    ''' observation. The match is by account and number only, not partition, so ticking two
    ''' partitions of account 100 inserts the number once and then finds and updates that same row
    ''' on the second pass. With no focused item in that list the first ticked row raises, the Catch
    ''' shows the message and no further rows are processed.
    ''' </summary>
    Private Sub emergentes()
        Dim rst As ADODB.Recordset = Nothing
        Try
            If ListView1.Items.Count > 0 Then
                For i As Integer = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(i).Checked Then
                        rst = New ADODB.Recordset
                        ' Cursor type 2 and lock type 1 are adOpenDynamic and adLockReadOnly; the
                        ' recordset only tests whether the number already exists, while the write
                        ' itself goes through dbs.Execute.
                        rst.Open("select * from emergentes where cuenta_mst = '" & texto_sql(ListView1.Items(i).Text) & "' and numero = '" & texto_sql(frm_emergentes.ListView1.FocusedItem.SubItems(1).Text) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Not rst.EOF Then
                            dbs.Execute("update emergentes set numero = '" & texto_sql(frm_emergentes.ListView1.FocusedItem.SubItems(1).Text) & "', nombre = '" & texto_sql(frm_emergentes.ListView1.FocusedItem.SubItems(2).Text) & "', relacion = '" & texto_sql(frm_emergentes.ListView1.FocusedItem.SubItems(3).Text) & "', observacion = '" & texto_sql(frm_emergentes.ListView1.FocusedItem.SubItems(5).Text) & "' , prioridad = '" & texto_sql(frm_emergentes.ListView1.FocusedItem.SubItems(4).Text) & "' where cuenta_mst = '" & texto_sql(ListView1.Items(i).Text) & "' and numero = '" & texto_sql(frm_emergentes.ListView1.FocusedItem.SubItems(1).Text) & "'")
                        Else
                            dbs.Execute("insert into emergentes (cuenta_mst,numero,nombre,relacion,prioridad,observacion ) VALUES ('" & texto_sql(ListView1.Items(i).Text) & "','" & texto_sql(frm_emergentes.ListView1.FocusedItem.SubItems(1).Text) & "','" & texto_sql(frm_emergentes.ListView1.FocusedItem.SubItems(2).Text) & "','" & texto_sql(frm_emergentes.ListView1.FocusedItem.SubItems(3).Text) & "','" & texto_sql(frm_emergentes.ListView1.FocusedItem.SubItems(4).Text) & "','" & texto_sql(frm_emergentes.ListView1.FocusedItem.SubItems(5).Text) & "')")
                        End If
                        rst.Close()
                        rst = Nothing
                        ' hist_aud is called for every ticked row with one text for both the
                        ' insert and the update case, so the entry does not say which of the two
                        ' happened.
                        If idioma = "English" Then
                            hist_aud(ListView1.Items(i).Text, ListView1.Items(i).SubItems(2).Text, "CONFIGURATION CHANGED", "EMERGENT NUMBER ADD / EDIT ", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                        Else
                            hist_aud(ListView1.Items(i).Text, ListView1.Items(i).SubItems(2).Text, "CAMBIA CONFIGURACION", "AGREGA / MODIFICA NUMEROS EMERGENTES", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            If Not rst Is Nothing Then
                If rst.State > 0 Then rst.Close()
                rst = Nothing
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Adds or updates the user picked in frm_usr.ComboBox1 on every ticked partition, keyed by
    ''' account, partition number and user code, with the detail fields taken from frm_usr's text
    ''' boxes. An exception on any row ends the loop, leaving earlier rows written and later ones
    ''' untouched.
    ''' </summary>
    Private Sub usuarios()
        Dim rst As ADODB.Recordset = Nothing
        Try
            If ListView1.Items.Count > 0 Then
                For i As Integer = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(i).Checked Then
                        rst = New ADODB.Recordset
                        ' Lock type 3 is adLockOptimistic, but the recordset is only checked for
                        ' EOF; the row is written by the statements below.
                        rst.Open("select * from usuarios where cuenta_mst = '" & texto_sql(ListView1.Items(i).Text) & "' and num_part = '" & texto_sql(ListView1.Items(i).SubItems(2).Text) & "' and usr = '" & texto_sql(frm_usr.ComboBox1.Text) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        If Not rst.EOF Then
                            ' Text box order does not follow column order: TextBox3 and TextBox5
                            ' feed telefono1 and telefono2, TextBox4 and TextBox6 feed titulo1 and
                            ' titulo2, and the insert below uses the same pairing, so keep both
                            ' statements in step when changing either.
                            dbs.Execute("Update usuarios set nombre = '" & texto_sql(frm_usr.TextBox1.Text) & "', direccion = '" & texto_sql(frm_usr.TextBox2.Text) & "', telefono1 = '" & texto_sql(frm_usr.TextBox3.Text) & "', telefono2 = '" & texto_sql(frm_usr.TextBox5.Text) & "', titulo1 = '" & texto_sql(frm_usr.TextBox4.Text) & "', titulo2 = '" & texto_sql(frm_usr.TextBox6.Text) & "', cargo = '" & texto_sql(frm_usr.TextBox7.Text) & "', clave = '" & texto_sql(frm_usr.TextBox8.Text) & "', nic = '" & texto_sql(frm_usr.TextBox9.Text) & "' where cuenta_mst = '" & texto_sql(ListView1.Items(i).Text) & "' and num_part = '" & texto_sql(ListView1.Items(i).SubItems(2).Text) & "' and usr = '" & texto_sql(frm_usr.ComboBox1.Text) & "'")
                            If idioma = "English" Then
                                hist_aud(ListView1.Items(i).Text, ListView1.Items(i).SubItems(2).Text, "CONFIGURATION CHANGE", "MODIFIED USER " & frm_usr.TextBox1.Text & " - " & frm_usr.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            Else
                                hist_aud(ListView1.Items(i).Text, ListView1.Items(i).SubItems(2).Text, "CAMBIO CONFIGURACION", "MODIFICA USUARIO " & frm_usr.TextBox1.Text & " - " & frm_usr.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            End If
                        Else
                            ' A new user row also copies the account name and partition name from
                            ' the list row (SubItems 1 and 3), which the update leaves as they
                            ' are.
                            dbs.Execute("insert into usuarios (cuenta_mst,usr,num_part,nom_cuenta,particion,nombre,direccion,telefono1,telefono2,titulo1,titulo2,cargo,clave,nic) values ('" & texto_sql(ListView1.Items(i).Text) & "','" & texto_sql(frm_usr.ComboBox1.Text) & "','" & texto_sql(ListView1.Items(i).SubItems(2).Text) & "','" & texto_sql(ListView1.Items(i).SubItems(1).Text) & "','" & texto_sql(ListView1.Items(i).SubItems(3).Text) & "','" & texto_sql(frm_usr.TextBox1.Text) & "','" & texto_sql(frm_usr.TextBox2.Text) & "','" & texto_sql(frm_usr.TextBox3.Text) & "','" & texto_sql(frm_usr.TextBox5.Text) & "','" & texto_sql(frm_usr.TextBox4.Text) & "','" & texto_sql(frm_usr.TextBox6.Text) & "','" & texto_sql(frm_usr.TextBox7.Text) & "','" & texto_sql(frm_usr.TextBox8.Text) & "','" & texto_sql(frm_usr.TextBox9.Text) & "')")
                            If idioma = "English" Then
                                hist_aud(ListView1.Items(i).Text, ListView1.Items(i).SubItems(2).Text, "CONFIGURATION CHANGE", "ADD USER " & frm_usr.TextBox1.Text & " - " & frm_usr.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            Else
                                hist_aud(ListView1.Items(i).Text, ListView1.Items(i).SubItems(2).Text, "CAMBIO CONFIGURACION", "AGREGA USUARIO " & frm_usr.TextBox1.Text & " - " & frm_usr.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            End If
                        End If
                        rst.Close()
                        rst = Nothing
                    End If
                Next
            End If
        Catch ex As Exception
            If Not rst Is Nothing Then
                If rst.State > 0 Then rst.Close()
                rst = Nothing
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Adds or updates the zone picked in frm_zonas.ComboBox1 on every ticked partition, keyed by
    ''' account, partition number and zone, and passes hist_aud a text saying whether the zone was
    ''' added or modified.
    ''' </summary>
    Private Sub zonas()
        Dim rst As ADODB.Recordset = Nothing
        Try
            If ListView1.Items.Count > 0 Then
                For i As Integer = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(i).Checked Then
                        rst = New ADODB.Recordset
                        rst.Open("select * from zonas where cuenta_mst = '" & texto_sql(ListView1.Items(i).Text) & "' and num_part = '" & texto_sql(ListView1.Items(i).SubItems(2).Text) & "' and zona = '" & texto_sql(frm_zonas.ComboBox1.Text) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        If Not rst.EOF Then
                            ' inactiva is stored as the Boolean's text, True or False, in both the
                            ' update and the insert.
                            dbs.Execute("update zonas set descripcion = '" & texto_sql(frm_zonas.TextBox1.Text) & "', inactiva = '" & frm_zonas.CheckBox1.Checked.ToString & "', url_cam = '" & texto_sql(frm_zonas.TextBox2.Text) & "' where cuenta_mst = '" & texto_sql(ListView1.Items(i).Text) & "' and num_part = '" & texto_sql(ListView1.Items(i).SubItems(2).Text) & "' and zona = '" & texto_sql(frm_zonas.ComboBox1.Text) & "'")
                            If idioma = "English" Then
                                hist_aud(ListView1.Items(i).Text, ListView1.Items(i).SubItems(2).Text, "CONFIGURATION CHANGE", "MODIFY ZONE " & frm_zonas.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            Else
                                hist_aud(ListView1.Items(i).Text, ListView1.Items(i).SubItems(2).Text, "CAMBIO CONFIGURACION", "MODIFICA ZONA " & frm_zonas.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            End If
                        Else
                            dbs.Execute("insert into zonas (cuenta_mst,zona,num_part,particion,nom_cuenta,descripcion,inactiva,url_cam) values ('" & texto_sql(ListView1.Items(i).Text) & "','" & texto_sql(frm_zonas.ComboBox1.Text) & "','" & texto_sql(ListView1.Items(i).SubItems(2).Text) & "','" & texto_sql(ListView1.Items(i).SubItems(3).Text) & "','" & texto_sql(ListView1.Items(i).SubItems(1).Text) & "','" & texto_sql(frm_zonas.TextBox1.Text) & "','" & frm_zonas.CheckBox1.Checked.ToString & "','" & texto_sql(frm_zonas.TextBox2.Text) & "')")
                            If idioma = "English" Then
                                hist_aud(ListView1.Items(i).Text, ListView1.Items(i).SubItems(2).Text, "CONFIGURATION CHANGE", "ADD ZONE " & frm_zonas.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            Else
                                hist_aud(ListView1.Items(i).Text, ListView1.Items(i).SubItems(2).Text, "CAMBIO CONFIGURACION", "AGREGA ZONA " & frm_zonas.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            End If
                        End If
                        rst.Close()
                        rst = Nothing
                    End If
                Next
            End If
        Catch ex As Exception
            If Not rst Is Nothing Then
                If rst.State > 0 Then rst.Close()
                rst = Nothing
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the inactivity value from frm_client.ComboBox5 on every ticked partition and stamps
    ''' fecha_inact with today's local date as dd/MM/yyyy; unlike the zone, user and emergency
    ''' methods, no hist_aud call is made.
    ''' </summary>
    Private Sub inactividad()
        Try
            If ListView1.Items.Count > 0 Then
                For i As Integer = 0 To ListView1.Items.Count - 1
                    ' Val reads only the leading number, so "12" or "12 h" pass and the full text
                    ' is stored, while "0", empty or "abc" give 0 and no row is updated at all.
                    If ListView1.Items(i).Checked And Val(frm_client.ComboBox5.Text) > 0 Then
                        ' Converting Now to UTC and back yields the same local time, so the stored
                        ' date is the local calendar date.
                        dbs.Execute("update particiones set fecha_inact = '" & Format(Now.ToUniversalTime.ToLocalTime, "dd/MM/yyyy") & "',inactividad = '" & texto_sql(frm_client.ComboBox5.Text) & "' where cuenta_mst = '" & texto_sql(ListView1.Items(i).Text) & "' and num_part = '" & texto_sql(ListView1.Items(i).SubItems(2).Text) & "'")
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the schedule currently on frm_horarios to every ticked partition by handing
    ''' graba_horario 56 picker times as HH:mm:ss strings, the three check boxes themselves, and the
    ''' row's account and partition number; no hist_aud call is made here.
    ''' </summary>
    Private Sub aplicar_horarios()
        Try
            If ListView1.Items.Count > 0 Then
                For i As Integer = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(i).Checked Then
                        ' Arguments are positional: pickers 1 to 42 go in order, then 48, 49 and
                        ' 47 down to 43, then 55, 56 and 54 down to 50; reordering any of them
                        ' changes which value graba_horario receives in that slot.
                        frm_horarios.graba_horario(Format(frm_horarios.DateTimePicker1.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker2.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker3.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker4.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker5.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker6.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker7.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker8.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker9.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker10.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker11.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker12.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker13.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker14.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker15.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker16.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker17.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker18.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker19.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker20.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker21.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker22.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker23.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker24.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker25.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker26.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker27.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker28.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker29.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker30.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker31.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker32.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker33.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker34.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker35.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker36.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker37.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker38.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker39.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker40.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker41.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker42.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker48.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker49.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker47.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker46.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker45.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker44.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker43.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker55.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker56.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker54.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker53.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker52.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker51.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker50.Value, "HH:mm:ss"), frm_horarios.CheckBox3, frm_horarios.CheckBox1, frm_horarios.CheckBox2, ListView1.Items(i).Text, ListView1.Items(i).SubItems(2).Text)
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Applies frm_client's automatic test settings to every ticked partition: test flag, interval
    ''' and sincronico go to particiones, then the matching autotest row is created, updated or
    ''' removed. With CheckBox1 ticked a missing row is inserted and an existing one updated; with
    ''' it cleared an existing row is deleted and a missing one stays absent.
    ''' </summary>
    Private Sub auto_test()
        Try
            If ListView1.Items.Count > 0 Then
                For i As Integer = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(i).Checked Then
                        ' The Booleans are concatenated directly and land as the text True or
                        ' False.
                        dbs.Execute("update particiones set test = '" & frm_client.CheckBox1.Checked & "', intervalo = '" & Format(frm_client.DateTimePicker1.Value, "HH:mm:ss") & "', sincronico = '" & frm_client.CheckBox2.Checked & "' where cuenta_mst = '" & texto_sql(ListView1.Items(i).Text) & "' and num_part = '" & texto_sql(ListView1.Items(i).SubItems(2).Text) & "'")
                        ' Requery reloads the shared rst82 so that changes made through dbs,
                        ' including those for earlier ticked partitions in this loop, are seen
                        ' before it is filtered to this account and partition.
                        rst82.Requery()
                        rst82.Filter = "cuenta_mst   = '" & texto_sql(ListView1.Items(i).Text) & "' and num_part = '" & texto_sql(ListView1.Items(i).SubItems(2).Text) & "'"
                        ' temp2 gets the value convert_hora returns for the interval plus 2, and
                        ' temp1 is reset to 0 by both the update and the insert.
                        Dim valor_temp2 As Integer = convert_hora(Format(frm_client.DateTimePicker1.Value, "HH:mm:ss")) + 2
                        If Not rst82.EOF Then
                            If frm_client.CheckBox1.Checked = False Then
                                ' Deletes through the recordset rather than SQL; with the filter
                                ' applied, the current record is the first one matching this
                                ' account and partition.
                                rst82.Delete()
                            Else
                                ' hor_ini restarts at the current local time whenever the settings
                                ' are reapplied to an existing row.
                                dbs.Execute("Update autotest SET hor_ini = '" & Format(Now.ToUniversalTime.ToLocalTime, "HH:mm:ss") & "', intervalo = '" & Format(frm_client.DateTimePicker1.Value, "HH:mm:ss") & "',nom_cuenta = '" & texto_sql(ListView1.Items(i).SubItems(1).Text) & "', particion = '" & texto_sql(ListView1.Items(i).SubItems(3).Text) & "',temp1 = '0',temp2 = '" & valor_temp2 & "',sincronico = '" & frm_client.CheckBox2.Checked & "',fecha = '" & fecha_mon & "' where cuenta_mst = '" & texto_sql(ListView1.Items(i).Text) & "' and num_part = '" & texto_sql(ListView1.Items(i).SubItems(2).Text) & "'")
                            End If
                        Else
                            If frm_client.CheckBox1.Checked Then
                                dbs.Execute("insert into autotest (hor_ini,intervalo,temp1,temp2,nom_cuenta,particion,num_part,cuenta_mst,sincronico,fecha) VALUES ('" & Format(Now.ToUniversalTime.ToLocalTime, "HH:mm:ss") & "','" & Format(frm_client.DateTimePicker1.Value, "HH:mm:ss") & "','0','" & valor_temp2 & "','" & texto_sql(ListView1.Items(i).SubItems(1).Text) & "','" & texto_sql(ListView1.Items(i).SubItems(3).Text) & "','" & texto_sql(ListView1.Items(i).SubItems(2).Text) & "','" & texto_sql(ListView1.Items(i).Text) & "','" & frm_client.CheckBox2.Checked & "','" & fecha_mon & "')")
                            End If
                        End If
                        ' The filter is cleared after each row, and again in the Catch, so rst82
                        ' is not left narrowed to one partition for other code that reads it.
                        rst82.Filter = ""
                    End If
                Next
            End If
        Catch ex As Exception
            rst82.Filter = ""
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the partition recordset only if it is still open; a State above 0 means it is not
    ''' closed.
    ''' </summary>
    Private Sub frm_aplicar_horarios_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not rst_part Is Nothing Then
            If rst_part.State > 0 Then rst_part.Close()
            rst_part = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Stores the event key, translates the captions when idioma is English, and fills the list
    ''' with partitions: all of them when var_estacion is 0, otherwise only those of accounts in
    ''' cliente whose estacion matches. Any exception is shown in a message box, and the list can
    ''' be left partly filled. In Spanish, and for the emergentes event, the captions keep the
    ''' designer text.
    ''' </summary>
    Friend Sub cargar_evento(evento As String)
        Dim rst_cuenta As New ADODB.Recordset
        Try
            evento_local = evento
            If idioma = "English" Then
                MarcarTodoToolStripMenuItem.Text = "Mark All"
                DesmarcarTodoToolStripMenuItem.Text = "Unmark All"
                SalirToolStripMenuItem.Text = "Exit"
                If evento = "horarios" Then
                    Me.Text = "Apply Schedules"
                ElseIf evento_local = "inactividad" Then
                    Me.Text = "Apply Inactivity"
                ElseIf evento_local = "autotest" Then
                    Me.Text = "Apply Auto Test"
                ElseIf evento_local = "usuarios" Then
                    Me.Text = "Apply Users"
                ElseIf evento_local = "zonas" Then
                    Me.Text = "Apply Zones"
                End If
            End If
            ' Clearing first makes a repeated call replace the rows instead of appending
            ' duplicates.
            Me.ListView1.Items.Clear()
            If var_estacion = 0 Then
                rst_part = New ADODB.Recordset
                rst_part.Open("select num_part, particion, cuenta_mst, nom_cuenta from particiones", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                While Not rst_part.EOF
                    ' The number passed to SubItems.Add is only initial text that the following
                    ' .Text overwrites; the subitem's position comes from the order of the Add
                    ' calls, which the apply methods rely on.
                    With ListView1.Items.Add(rst_part.Fields("cuenta_mst").Value.ToString)
                        .SubItems.Add(1).Text = rst_part.Fields("nom_cuenta").Value.ToString
                        .SubItems.Add(2).Text = rst_part.Fields("num_part").Value.ToString
                        .SubItems.Add(3).Text = rst_part.Fields("particion").Value.ToString
                    End With
                    rst_part.MoveNext()
                End While
                rst_part.Close()
                rst_part = Nothing
            Else
                ' var_estacion is placed in the SQL without quotes; each matching account then
                ' gets its own partition query below.
                rst_cuenta.Open("select cuenta, estacion from cliente where estacion = " & var_estacion, dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                While Not rst_cuenta.EOF
                    rst_part = New ADODB.Recordset
                    rst_part.Open("select num_part, particion, cuenta_mst, nom_cuenta from particiones where cuenta_mst = '" & texto_sql(rst_cuenta.Fields("cuenta").Value.ToString) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    While Not rst_part.EOF
                        With ListView1.Items.Add(rst_part.Fields("cuenta_mst").Value.ToString)
                            .SubItems.Add(1).Text = rst_part.Fields("nom_cuenta").Value.ToString
                            .SubItems.Add(2).Text = rst_part.Fields("num_part").Value.ToString
                            .SubItems.Add(3).Text = rst_part.Fields("particion").Value.ToString
                        End With
                        rst_part.MoveNext()
                    End While
                    rst_part.Close()
                    rst_part = Nothing
                    rst_cuenta.MoveNext()
                End While
                rst_cuenta.Close()
                rst_cuenta = Nothing
            End If
        Catch ex As Exception
            If Not rst_cuenta Is Nothing Then
                If rst_cuenta.State > 0 Then rst_cuenta.Close()
                rst_cuenta = Nothing
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub frm_aplicar_horarios_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Ticks every row not yet ticked; rows already ticked are left untouched.
    ''' </summary>
    Private Sub MarcarTodoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MarcarTodoToolStripMenuItem.Click
        If ListView1.Items.Count > 0 Then
            For i As Integer = 0 To ListView1.Items.Count - 1
                If Not ListView1.Items(i).Checked Then
                    ListView1.Items(i).Checked = True
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears the tick on every ticked row; rows already clear are left untouched.
    ''' </summary>
    Private Sub DesmarcarTodoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DesmarcarTodoToolStripMenuItem.Click
        If ListView1.Items.Count > 0 Then
            For i As Integer = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).Checked Then
                    ListView1.Items(i).Checked = False
                End If
            Next
        End If
    End Sub
End Class
