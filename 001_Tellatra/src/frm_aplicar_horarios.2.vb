''' <summary>
''' Applies one configuration change to many account partitions at once. cargar_evento must run
''' first: it stores the event name in evento_local and fills ListView1 with one checkable row per
''' partition (Text is cuenta_mst, SubItems 1 to 3 are nom_cuenta, num_part and particion). When the
''' user exits through the menu, the click handler asks for confirmation and sends the checked rows
''' to one worker chosen by evento_local. Each worker reads its new values from another open form
''' (frm_horarios, frm_client, frm_usr, frm_zonas or frm_emergentes), so that form must still hold
''' the values being applied. The workers write through dbs and, where they log changes, call
''' hist_aud.
''' </summary>
Public Class frm_aplicar_horarios

    ''' <summary>
    ''' Partition recordset used while loading the list; it is set to Nothing after a normal load,
    ''' so it is only still open if loading failed, which is why FormClosed closes it.
    ''' </summary>
    Dim rst_part As ADODB.Recordset
    ''' <summary>
    ''' Event name saved by cargar_evento; the exit handler compares it to "horarios",
    ''' "inactividad", "autotest", "usuarios", "zonas" or "emergentes" to pick the worker.
    ''' </summary>
    Dim evento_local As String = ""

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal, e.g. O'Brien
    ''' becomes O''Brien; Nothing is returned unchanged, and VB concatenation treats it as an empty
    ''' string.
    ''' </summary>
    Private Function sql_txt(ByVal valor As String) As String
        If valor Is Nothing Then Return valor
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' This is the only place where changes get applied: nothing is written unless the list has
    ''' rows, at least one is checked and the user answers Yes. The form closes on every path,
    ''' including No, an empty selection or an unknown event name.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        If Me.ListView1.Items.Count > 0 Then
            If Me.ListView1.CheckedItems.Count > 0 Then
                Dim texto As String = ""
                ' Each branch shows its prompt in English or Spanish depending on idioma, then
                ' runs its worker only on vbYes.
                If evento_local = "horarios" Then
                    If idioma = "English" Then
                        texto = "The Schedules of the selected Accounts will be modified"
                    Else
                        texto = "Los Horarios de las Cuentas seleccionadas serán Modificados"
                    End If
                    Dim answer As String = MsgBox(texto, MsgBoxStyle.YesNo)
                    If answer = vbYes Then
                        aplicar_horarios()
                    End If
                ElseIf evento_local = "inactividad" Then
                    If idioma = "English" Then
                        texto = "The Inactivity of the selected Accounts will be modified"
                    Else
                        texto = "La Inactividad de las Cuentas seleccionadas será Modificada"
                    End If
                    Dim answer As String = MsgBox(texto, MsgBoxStyle.YesNo)
                    If answer = vbYes Then
                        inactividad()
                    End If
                ElseIf evento_local = "autotest" Then
                    If idioma = "English" Then
                        texto = "The Autotest of the selected Accounts will be modified"
                    Else
                        texto = "Los Autotest de las Cuentas seleccionadas serán Modificados"
                    End If
                    Dim answer As String = MsgBox(texto, MsgBoxStyle.YesNo)
                    If answer = vbYes Then
                        auto_test()
                    End If
                ElseIf evento_local = "usuarios" Then
                    If idioma = "English" Then
                        texto = "The User of the selected Accounts will be modified"
                    Else
                        texto = "El Usuario de las Cuentas seleccionadas será Modificado"
                    End If
                    Dim answer As String = MsgBox(texto, MsgBoxStyle.YesNo)
                    If answer = vbYes Then
                        usuarios()
                    End If
                ElseIf evento_local = "zonas" Then
                    If idioma = "English" Then
                        texto = "The Zone of the selected Accounts will be modified"
                    Else
                        texto = "La Zona de las Cuentas seleccionadas será Modificada"
                    End If
                    Dim answer As String = MsgBox(texto, MsgBoxStyle.YesNo)
                    If answer = vbYes Then
                        zonas()
                    End If
                ElseIf evento_local = "emergentes" Then
                    If idioma = "English" Then
                        texto = "Emegent Number of the selected Accounts will be modified"
                    Else
                        texto = "El Numero Emergente de las Cuentas seleccionadas será Modificado"
                    End If
                    Dim answer As String = MsgBox(texto, MsgBoxStyle.YesNo)
                    If answer = vbYes Then
                        emergentes()
                    End If
                End If
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds or updates one emergency number on every checked account, using the row focused in
    ''' frm_emergentes.ListView1. Its SubItems 1 to 5 supply numero, nombre, relacion, prioridad and
    ''' observacion. The key is cuenta_mst plus numero, not num_part. So every partition row of the
    ''' same account hits the same record, and a second checked row for that account updates what
    ''' the first one inserted.
    ''' </summary>
    Private Sub emergentes()
        Dim rst18 As ADODB.Recordset = Nothing
        Try
            If ListView1.Items.Count > 0 Then
                ' The Try wraps the whole loop, so the first failure ends it. Accounts already
                ' written keep their changes and audit entries, and later checked rows are
                ' skipped. If frm_emergentes has no focused item, the first checked row throws and
                ' nothing is written.
                For c = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(c).Checked = True Then
                        rst18 = New ADODB.Recordset
                        ' The recordset is read-only (dynamic cursor, lock type 1) and only tests
                        ' whether the row exists. The change itself goes through dbs.Execute.
                        rst18.Open("select * from emergentes where cuenta_mst = '" & sql_txt(ListView1.Items(c).Text) & "' and numero = '" & sql_txt(frm_emergentes.ListView1.FocusedItem.SubItems(1).Text) & "'", dbs, 2, 1)

                        If rst18.EOF = False Then
                            dbs.Execute("update emergentes set numero = '" & sql_txt(frm_emergentes.ListView1.FocusedItem.SubItems(1).Text) & "', nombre = '" & sql_txt(frm_emergentes.ListView1.FocusedItem.SubItems(2).Text) & "', relacion = '" & sql_txt(frm_emergentes.ListView1.FocusedItem.SubItems(3).Text) & "', observacion = '" & sql_txt(frm_emergentes.ListView1.FocusedItem.SubItems(5).Text) & "' , prioridad = '" & sql_txt(frm_emergentes.ListView1.FocusedItem.SubItems(4).Text) & "' where cuenta_mst = '" & sql_txt(ListView1.Items(c).Text) & "' and numero = '" & sql_txt(frm_emergentes.ListView1.FocusedItem.SubItems(1).Text) & "'")
                        Else
                            dbs.Execute("insert into emergentes (cuenta_mst,numero,nombre,relacion,prioridad,observacion ) VALUES ('" & sql_txt(ListView1.Items(c).Text) & "','" & sql_txt(frm_emergentes.ListView1.FocusedItem.SubItems(1).Text) & "','" & sql_txt(frm_emergentes.ListView1.FocusedItem.SubItems(2).Text) & "','" & sql_txt(frm_emergentes.ListView1.FocusedItem.SubItems(3).Text) & "','" & sql_txt(frm_emergentes.ListView1.FocusedItem.SubItems(4).Text) & "','" & sql_txt(frm_emergentes.ListView1.FocusedItem.SubItems(5).Text) & "')")
                        End If
                        ' The recordset is closed on each pass because a new one is opened for
                        ' every checked row.
                        rst18.Close()
                        rst18 = Nothing
                        ' The audit entry is written after either the update or the insert, with
                        ' the same text for both cases, in the language given by idioma.
                        If idioma = "English" Then
                            hist_aud(Me.ListView1.Items(c).Text, Me.ListView1.Items(c).SubItems(2).Text, "CONFIGURATION CHANGED", "EMERGENT NUMBER ADD / EDIT ", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                        Else
                            hist_aud(Me.ListView1.Items(c).Text, Me.ListView1.Items(c).SubItems(2).Text, "CAMBIA CONFIGURACION", "AGREGA / MODIFICA NUMEROS EMERGENTES", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ' Releases whichever recordset was open when the exception happened before showing the
            ' message.
            If rst18 Is Nothing = False Then
                If rst18.State > 0 Then
                    rst18.Close()
                End If
                rst18 = Nothing
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Upserts one user, keyed by cuenta_mst, num_part and the usr chosen in frm_usr.ComboBox1, on
    ''' every checked partition. The text boxes do not map in order: TextBox3 goes to telefono1,
    ''' TextBox5 to telefono2, TextBox4 to titulo1, TextBox6 to titulo2, then 7 to cargo, 8 to clave
    ''' and 9 to nic.
    ''' </summary>
    Private Sub usuarios()
        Dim rst37 As ADODB.Recordset = Nothing
        Try
            If ListView1.Items.Count > 0 Then
                For c = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(c).Checked = True Then
                        rst37 = New ADODB.Recordset
                        ' Opened only to test whether the user exists. The lock type is
                        ' optimistic, but every write goes through dbs.Execute, not through this
                        ' recordset.
                        rst37.Open("select * from usuarios where cuenta_mst = '" & sql_txt(ListView1.Items(c).Text) & "' and num_part = '" & sql_txt(ListView1.Items(c).SubItems(2).Text) & "' and usr = '" & sql_txt(frm_usr.ComboBox1.Text) & "'", dbs, 2, 3)
                        If rst37.EOF = False Then
                            dbs.Execute("Update usuarios set nombre = '" & sql_txt(frm_usr.TextBox1.Text) & "', direccion = '" & sql_txt(frm_usr.TextBox2.Text) & "', telefono1 = '" & sql_txt(frm_usr.TextBox3.Text) & "', telefono2 = '" & sql_txt(frm_usr.TextBox5.Text) & "', titulo1 = '" & sql_txt(frm_usr.TextBox4.Text) & "', titulo2 = '" & sql_txt(frm_usr.TextBox6.Text) & "', cargo = '" & sql_txt(frm_usr.TextBox7.Text) & "', clave = '" & sql_txt(frm_usr.TextBox8.Text) & "', nic = '" & sql_txt(frm_usr.TextBox9.Text) & "' where cuenta_mst = '" & sql_txt(ListView1.Items(c).Text) & "' and num_part = '" & sql_txt(ListView1.Items(c).SubItems(2).Text) & "' and usr = '" & sql_txt(frm_usr.ComboBox1.Text) & "'")
                            ' Update and insert log different texts ("MODIFIED USER" vs "ADD
                            ' USER"). Each text carries the name from TextBox1 and the user code,
                            ' and is written only after its SQL statement succeeds.
                            If idioma = "English" Then
                                hist_aud(Me.ListView1.Items(c).Text, Me.ListView1.Items(c).SubItems(2).Text, "CONFIGURATION CHANGE", "MODIFIED USER " & frm_usr.TextBox1.Text & " - " & frm_usr.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            Else
                                hist_aud(Me.ListView1.Items(c).Text, Me.ListView1.Items(c).SubItems(2).Text, "CAMBIO CONFIGURACION", "MODIFICA USUARIO " & frm_usr.TextBox1.Text & " - " & frm_usr.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            End If
                        Else
                            ' A new row also copies the account name (SubItems 1) and partition
                            ' label (SubItems 3) from the list, which the update leaves as they
                            ' are.
                            dbs.Execute("insert into usuarios (cuenta_mst,usr,num_part,nom_cuenta,particion,nombre,direccion,telefono1,telefono2,titulo1,titulo2,cargo,clave,nic) values ('" & sql_txt(ListView1.Items(c).Text) & "','" & sql_txt(frm_usr.ComboBox1.Text) & "','" & sql_txt(ListView1.Items(c).SubItems(2).Text) & "','" & sql_txt(ListView1.Items(c).SubItems(1).Text) & "','" & sql_txt(ListView1.Items(c).SubItems(3).Text) & "','" & sql_txt(frm_usr.TextBox1.Text) & "','" & sql_txt(frm_usr.TextBox2.Text) & "','" & sql_txt(frm_usr.TextBox3.Text) & "','" & sql_txt(frm_usr.TextBox5.Text) & "','" & sql_txt(frm_usr.TextBox4.Text) & "','" & sql_txt(frm_usr.TextBox6.Text) & "','" & sql_txt(frm_usr.TextBox7.Text) & "','" & sql_txt(frm_usr.TextBox8.Text) & "','" & sql_txt(frm_usr.TextBox9.Text) & "')")
                            If idioma = "English" Then
                                hist_aud(Me.ListView1.Items(c).Text, Me.ListView1.Items(c).SubItems(2).Text, "CONFIGURATION CHANGE", "ADD USER " & frm_usr.TextBox1.Text & " - " & frm_usr.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            Else
                                hist_aud(Me.ListView1.Items(c).Text, Me.ListView1.Items(c).SubItems(2).Text, "CAMBIO CONFIGURACION", "AGREGA USUARIO " & frm_usr.TextBox1.Text & " - " & frm_usr.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            End If
                        End If
                        rst37.Close()
                        rst37 = Nothing
                    End If
                Next
            End If
        Catch ex As Exception
            If rst37 Is Nothing = False Then
                If rst37.State > 0 Then
                    rst37.Close()
                End If
                rst37 = Nothing
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Upserts one zone, keyed by cuenta_mst, num_part and the zone in frm_zonas.ComboBox1, on each
    ''' checked partition. Its description comes from TextBox1 and its inactive flag from CheckBox1.
    ''' </summary>
    Private Sub zonas()
        Dim rst52 As ADODB.Recordset = Nothing
        Try
            If ListView1.Items.Count > 0 Then
                For c = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(c).Checked = True Then
                        rst52 = New ADODB.Recordset
                        rst52.Open("select * from zonas where cuenta_mst = '" & sql_txt(ListView1.Items(c).Text) & "' and num_part = '" & sql_txt(ListView1.Items(c).SubItems(2).Text) & "' and zona = '" & sql_txt(frm_zonas.ComboBox1.Text) & "'", dbs, 2, 3)
                        If rst52.EOF = False Then
                            ' inactiva is stored as the Boolean's text, "True" or "False". It
                            ' bypasses sql_txt because that text never contains a quote.
                            dbs.Execute("update zonas set descripcion = '" & sql_txt(frm_zonas.TextBox1.Text) & "', inactiva = '" & frm_zonas.CheckBox1.Checked.ToString & "' where cuenta_mst = '" & sql_txt(ListView1.Items(c).Text) & "' and num_part = '" & sql_txt(ListView1.Items(c).SubItems(2).Text) & "' and zona = '" & sql_txt(frm_zonas.ComboBox1.Text) & "'")
                            If idioma = "English" Then
                                hist_aud(Me.ListView1.Items(c).Text, Me.ListView1.Items(c).SubItems(2).Text, "CONFIGURATION CHANGE", "MODIFY ZONE " & frm_zonas.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            Else
                                hist_aud(Me.ListView1.Items(c).Text, Me.ListView1.Items(c).SubItems(2).Text, "CAMBIO CONFIGURACION", "MODIFICA ZONA " & frm_zonas.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            End If
                        Else
                            ' Insert column order differs from the values order only in name;
                            ' particion takes SubItems 3 and nom_cuenta takes SubItems 1, matching
                            ' the list layout.
                            dbs.Execute("insert into zonas (cuenta_mst,zona,num_part,particion,nom_cuenta,descripcion,inactiva) values ('" & sql_txt(ListView1.Items(c).Text) & "','" & sql_txt(frm_zonas.ComboBox1.Text) & "','" & sql_txt(ListView1.Items(c).SubItems(2).Text) & "','" & sql_txt(ListView1.Items(c).SubItems(3).Text) & "','" & sql_txt(ListView1.Items(c).SubItems(1).Text) & "','" & sql_txt(frm_zonas.TextBox1.Text) & "','" & frm_zonas.CheckBox1.Checked.ToString & "')")
                            If idioma = "English" Then
                                hist_aud(Me.ListView1.Items(c).Text, Me.ListView1.Items(c).SubItems(2).Text, "CONFIGURATION CHANGE", "ADD ZONE " & frm_zonas.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            Else
                                hist_aud(Me.ListView1.Items(c).Text, Me.ListView1.Items(c).SubItems(2).Text, "CAMBIO CONFIGURACION", "AGREGA ZONA " & frm_zonas.ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                            End If
                        End If
                        rst52.Close()
                        rst52 = Nothing
                    End If
                Next
            End If
        Catch ex As Exception
            If rst52 Is Nothing = False Then
                If rst52.State > 0 Then
                    rst52.Close()
                End If
                rst52 = Nothing
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the inactivity value from frm_client.ComboBox5 on each checked partition and stamps
    ''' fecha_inact with today's date as dd/MM/yyyy text. No audit entry is written for this change.
    ''' </summary>
    Private Sub inactividad()
        Try
            If ListView1.Items.Count > 0 Then
                For a = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(a).Checked = True Then
                        ' Val reads the leading number of the text. "15" gives 15 and updates the
                        ' row, while "0", an empty box or "abc" give 0 and the row is skipped
                        ' silently.
                        If Val(frm_client.ComboBox5.Text) > 0 Then
                            dbs.Execute("update particiones set fecha_inact = '" & Format(Now, "dd/MM/yyyy") & "',inactividad = '" & sql_txt(frm_client.ComboBox5.Text) & "' where cuenta_mst = '" & sql_txt(ListView1.Items(a).Text) & "' and num_part = '" & sql_txt(ListView1.Items(a).SubItems(2).Text) & "'")
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Hands the 56 time pickers of frm_horarios, formatted as HH:mm:ss, to
    ''' frm_horarios.graba_horario once per checked partition. It passes the three check boxes and
    ''' the account and partition numbers along with them, and graba_horario does the writing.
    ''' </summary>
    Private Sub aplicar_horarios()
        Try
            If ListView1.Items.Count > 0 Then
                For c = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(c).Checked = True Then
                        ' Arguments are positional: pickers 1 to 42 go in ascending order, then
                        ' 48, 49, 47 down to 43, then 55, 56, 54 down to 50, then CheckBox3, 1, 2.
                        ' Reordering any of them moves a time into a different parameter of
                        ' graba_horario.
                        frm_horarios.graba_horario(Format(frm_horarios.DateTimePicker1.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker2.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker3.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker4.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker5.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker6.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker7.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker8.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker9.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker10.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker11.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker12.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker13.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker14.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker15.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker16.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker17.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker18.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker19.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker20.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker21.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker22.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker23.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker24.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker25.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker26.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker27.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker28.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker29.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker30.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker31.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker32.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker33.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker34.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker35.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker36.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker37.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker38.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker39.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker40.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker41.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker42.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker48.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker49.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker47.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker46.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker45.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker44.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker43.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker55.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker56.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker54.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker53.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker52.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker51.Value, "HH:mm:ss"), Format(frm_horarios.DateTimePicker50.Value, "HH:mm:ss"), frm_horarios.CheckBox3, frm_horarios.CheckBox1, frm_horarios.CheckBox2, ListView1.Items(c).Text, ListView1.Items(c).SubItems(2).Text)
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Applies frm_client's auto-test settings to each checked partition. It first writes test,
    ''' intervalo and sincronico to particiones. It then uses the shared rst82 recordset to decide
    ''' whether the matching autotest entry is deleted, updated or inserted.
    ''' </summary>
    Private Sub auto_test()
        Try
            If ListView1.Items.Count > 0 Then
                ' tp is recomputed for every row from the same picker, so it has the same value
                ' across the loop; it is convert_hora's result for the interval plus 2, e.g. 10
                ' would give 12.
                Dim tp As Integer
                For c = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(c).Checked = True Then
                        ' The check boxes are concatenated as Booleans, so the columns receive
                        ' "True" or "False".
                        dbs.Execute("update particiones set test = '" & frm_client.CheckBox1.Checked & "', intervalo = '" & Format(frm_client.DateTimePicker1.Value, "HH:mm:ss") & "', sincronico = '" & frm_client.CheckBox2.Checked & "' where cuenta_mst = '" & sql_txt(ListView1.Items(c).Text) & "' and num_part = '" & sql_txt(ListView1.Items(c).SubItems(2).Text) & "'")
                        ' Requery comes before Filter so rows inserted for earlier checked
                        ' partitions in this loop are visible. Without it, a repeated account and
                        ' partition pair could be inserted twice.
                        rst82.Requery()
                        rst82.Filter = "cuenta_mst   = '" & sql_txt(ListView1.Items(c).Text) & "' and num_part = '" & sql_txt(ListView1.Items(c).SubItems(2).Text) & "'"
                        tp = convert_hora(Format(frm_client.DateTimePicker1.Value, "HH:mm:ss")) + 2
                        ' Decision table: a match with the test off deletes it, and a match with
                        ' the test on updates it. With no match, the test on inserts a new entry
                        ' and the test off does nothing.
                        If rst82.EOF = False Then
                            If frm_client.CheckBox1.Checked = False Then
                                rst82.Delete()
                            Else
                                ' Updating restarts the cycle: hor_ini becomes the current time,
                                ' temp1 resets to '0', temp2 takes tp, and fecha takes fecha_mon.
                                dbs.Execute("Update autotest SET hor_ini = '" & Format(Now, "HH:mm:ss") & "', intervalo = '" & Format(frm_client.DateTimePicker1.Value, "HH:mm:ss") & "',nom_cuenta = '" & sql_txt(ListView1.Items(c).SubItems(1).Text) & "', particion = '" & sql_txt(ListView1.Items(c).SubItems(3).Text) & "',temp1 = '0',temp2 = '" & tp & "',sincronico = '" & frm_client.CheckBox2.Checked & "',fecha = '" & sql_txt(fecha_mon) & "' where cuenta_mst = '" & sql_txt(ListView1.Items(c).Text) & "' and num_part = '" & sql_txt(ListView1.Items(c).SubItems(2).Text) & "'")
                            End If
                        Else
                            If frm_client.CheckBox1.Checked = True Then
                                dbs.Execute("insert into autotest (hor_ini,intervalo,temp1,temp2,nom_cuenta,particion,num_part,cuenta_mst,sincronico,fecha) VALUES ('" & Format(Now, "HH:mm:ss") & "','" & Format(frm_client.DateTimePicker1.Value, "HH:mm:ss") & "','0','" & tp & "','" & sql_txt(ListView1.Items(c).SubItems(1).Text) & "','" & sql_txt(ListView1.Items(c).SubItems(3).Text) & "','" & sql_txt(ListView1.Items(c).SubItems(2).Text) & "','" & sql_txt(ListView1.Items(c).Text) & "','" & frm_client.CheckBox2.Checked & "','" & sql_txt(fecha_mon) & "')")
                            End If
                        End If
                        ' The filter is cleared after each row, and in the Catch, so other code
                        ' using rst82 is not left looking at one partition.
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

    Private Sub frm_aplicar_horarios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If rst_part Is Nothing = False Then
            If rst_part.State > 0 Then
                rst_part.Close()
            End If
            rst_part = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Must be called before the form is shown. It saves the event name, sets the English menu
    ''' captions and title for five event names, and refills ListView1. The Spanish captions are
    ''' left as they are. Items.Clear runs first so calling it again does not duplicate rows.
    ''' </summary>
    Friend Sub cargar_evento(ByVal evento As String)
        Dim rst76 As ADODB.Recordset = Nothing
        Try
            evento_local = evento
            If idioma = "English" Then
                Me.MarcarTodoToolStripMenuItem.Text = "Mark All"
                Me.DesmarcarTodoToolStripMenuItem.Text = "Unmark All"
                Me.SalirToolStripMenuItem.Text = "Exit"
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
            Me.ListView1.Items.Clear()
            rst76 = New ADODB.Recordset
            ' When var_estacion is 0, every partition is listed. Otherwise only partitions of
            ' accounts whose cliente.estacion equals var_estacion are listed, loaded with one
            ' particiones query per matching cliente row.
            If var_estacion = 0 Then
                rst_part = New ADODB.Recordset
                rst_part.Open("select num_part, particion, cuenta_mst, nom_cuenta from particiones", dbs, 2, 1)
                Do While rst_part.EOF = False
                    Dim itm As ListViewItem
                    ' The four columns must stay in this order. All workers read SubItems 1 as
                    ' nom_cuenta, 2 as num_part and 3 as particion.
                    itm = Me.ListView1.Items.Add(rst_part.Fields("cuenta_mst").Value.ToString)
                    ' SubItems.Add(1) creates the subitem with the text "1", and the text is
                    ' replaced at once. The argument does not choose a position; the call order
                    ' does.
                    itm.SubItems.Add(1).Text = rst_part.Fields("nom_cuenta").Value.ToString
                    itm.SubItems.Add(2).Text = rst_part.Fields("num_part").Value.ToString
                    itm.SubItems.Add(3).Text = rst_part.Fields("particion").Value.ToString
                    itm = Nothing
                    rst_part.MoveNext()
                Loop
                rst_part.Close()
                rst_part = Nothing
            Else
                ' var_estacion is turned into text and quoted, so the match is a string comparison
                ' against estacion.
                rst76.Open("select cuenta, estacion from cliente where estacion = '" & sql_txt(var_estacion) & "'", dbs, 2, 1)
                Do While rst76.EOF = False
                    rst_part = New ADODB.Recordset
                    rst_part.Open("select num_part, particion, cuenta_mst, nom_cuenta from particiones where cuenta_mst = '" & sql_txt(rst76.Fields("cuenta").Value.ToString) & "'", dbs, 2, 1)
                    Do While rst_part.EOF = False
                        Dim itm As ListViewItem
                        itm = Me.ListView1.Items.Add(rst_part.Fields("cuenta_mst").Value.ToString)
                        itm.SubItems.Add(1).Text = rst_part.Fields("nom_cuenta").Value.ToString
                        itm.SubItems.Add(2).Text = rst_part.Fields("num_part").Value.ToString
                        itm.SubItems.Add(3).Text = rst_part.Fields("particion").Value.ToString
                        itm = Nothing
                        rst_part.MoveNext()
                    Loop
                    rst_part.Close()
                    rst_part = Nothing
                    rst76.MoveNext()
                Loop
                rst76.Close()
                rst76 = Nothing
            End If
        Catch ex As Exception
            ' Only rst76 is released here. A rst_part left open by the failure is closed later by
            ' FormClosed.
            If rst76 Is Nothing = False Then
                If rst76.State > 0 Then
                    rst76.Close()
                End If
                rst76 = Nothing
            End If
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frm_aplicar_horarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Checks every unchecked row so the next exit applies the change to all listed partitions.
    ''' </summary>
    Private Sub MarcarTodoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcarTodoToolStripMenuItem.Click
        If ListView1.Items.Count > 0 Then
            For c = 0 To ListView1.Items.Count - 1
                If ListView1.Items(c).Checked = False Then
                    ListView1.Items(c).Checked = True
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Unchecks every row. Exiting right after this applies nothing and just closes the form.
    ''' </summary>
    Private Sub DesmarcarTodoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesmarcarTodoToolStripMenuItem.Click
        If Me.ListView1.Items.Count > 0 Then
            For c = 0 To ListView1.Items.Count - 1
                If ListView1.Items(c).Checked = True Then
                    ListView1.Items(c).Checked = False
                End If
            Next
        End If
    End Sub
End Class
