''' <summary>
''' Lists maintenance visits kept in a separate maintenance database and lets staff filter, create,
''' open and delete them. On load it fills the client list from the shared `dbs` connection, then
''' opens or creates the maintenance database and its tables, then shows the newest visits. Every
''' filter path ends in `actualiza_lv`, which takes a ready-made WHERE fragment. New visits are
''' inserted here, the client's zones are copied from `dbs` into the maintenance `zonas` table, and
''' `Frm_mantenimiento` is then handed the same connection to edit the visit. Creations and
''' deletions are recorded through `hist_aud`.
''' </summary>
Public Class Frm_mantenimiento_list
    ''' <summary>
    ''' Connection opened by `carga_dbs_mant` and closed in the Closed handler. It is passed to
    ''' `Frm_mantenimiento.carga_db`, so that form works on the same open connection.
    ''' </summary>
    Friend dbs_mantenimiento As ADODB.Connection

    Private Sub Frm_mantenimiento_list_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Both pickers start on today, so an immediate Filtrar covers a single day.
            DateTimePicker1.Value = Now.ToUniversalTime.ToLocalTime.Date
            DateTimePicker2.Value = Now.ToUniversalTime.ToLocalTime.Date

            ' The client combo reads the shared `dbs` connection. The maintenance connection has
            ' to be opened before `actualiza_lv` queries it, which is why `carga_dbs_mant` runs in
            ' between.
            carga_cb1()
            carga_dbs_mant()
            actualiza_lv("")
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' `busqueda` is a SQL fragment placed between the table name and ORDER BY; an empty string
    ''' lists all visits. At most 100 rows are shown, highest id first. Each row becomes account,
    ''' name, start date, end date, finished flag and id, matching the designer's column order.
    ''' </summary>
    Friend Sub actualiza_lv(ByVal busqueda As String)
        Try
            Me.ListView1.Items.Clear()
            Dim rs As New ADODB.Recordset
            With rs
                ' The ADO constants are 2 = adOpenDynamic and 1 = adLockReadOnly.
                .Open("select * from registros " & busqueda & " order by id desc limit 100", dbs_mantenimiento, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                Do While Not .EOF
                    ' The item text fills the first column (account).
                    With Me.ListView1.Items.Add(.Fields("cuenta").Value.ToString)
                        ' The number passed to `SubItems.Add` becomes the initial text and is then
                        ' overwritten. It is not a position: each Add appends, so the order of
                        ' these calls decides the column order.
                        .SubItems.Add(1).Text = rs.Fields("nombre").Value.ToString
                        ' A NULL and an empty string both display as a blank cell. The same
                        ' applies to `fecha_fin` and `culminado` below.
                        If Not IsDBNull(rs.Fields("fecha_ini").Value) Then
                            If rs.Fields("fecha_ini").Value.ToString <> "" Then
                                .SubItems.Add(2).Text = rs.Fields("fecha_ini").Value.ToString
                            Else
                                .SubItems.Add(2).Text = ""
                            End If
                        Else
                            .SubItems.Add(2).Text = ""
                        End If

                        If Not IsDBNull(rs.Fields("fecha_fin").Value) Then
                            If rs.Fields("fecha_fin").Value.ToString <> "" Then
                                .SubItems.Add(3).Text = rs.Fields("fecha_fin").Value.ToString
                            Else
                                .SubItems.Add(3).Text = ""
                            End If
                        Else
                            .SubItems.Add(3).Text = ""
                        End If
                        If Not IsDBNull(rs.Fields("culminado").Value) Then
                            If rs.Fields("culminado").Value.ToString <> "" Then
                                .SubItems.Add(4).Text = rs.Fields("culminado").Value.ToString
                            Else
                                .SubItems.Add(4).Text = ""
                            End If
                        Else
                            .SubItems.Add(4).Text = ""
                        End If
                        ' The id stored in column 5 is what `Button2_Click` and
                        ' `ListView1_DoubleClick` read back to find the record.
                        .SubItems.Add(5).Text = rs.Fields("id").Value.ToString
                    End With
                    .MoveNext()
                Loop
                .Close()
            End With
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Tries to open the database once. If that fails, it creates it and retries once. If the retry
    ''' also fails, the tables are not verified and later queries raise errors that reach the
    ''' message boxes.
    ''' </summary>
    Private Sub carga_dbs_mant()
        Try
            dbs_mantenimiento = New ADODB.Connection
            If carga_db(dbs_mantenimiento, "mantenimiento") = True Then
                verifica_tablas_mt()
            Else
                crear_basdat(dbs_mantenimiento, "mantenimiento")
                If carga_db(dbs_mantenimiento, "mantenimiento") = True Then
                    verifica_tablas_mt()
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub verifica_tablas_mt()
        Try
            ' `IF NOT EXISTS` makes these statements harmless on every load. All dates are
            ' VARCHAR, so the date filter in `Button3_Click` compares text. That works for
            ' yyyy-MM-dd values, because that string order matches calendar order.
            dbs_mantenimiento.Execute("CREATE TABLE if not exists log_opr (id  serial,operador  VARCHAR(255)  NULL,fecha  VARCHAR(25)  NULL,hora  VARCHAR(25)  NULL,cuenta_mst  VARCHAR(255)  NULL,accion  VARCHAR(255)  NULL,id_cli  VARCHAR(255)  NULL)")
            dbs_mantenimiento.Execute("CREATE TABLE if not exists registros (nombre  VARCHAR(255) null,cuenta varchar(10) null,tecnico  VARCHAR(255)  NULL,fecha_ini  VARCHAR(25)  NULL,fecha_fin  VARCHAR(25)  NULL,id  serial,eventos_linea_r  VARCHAR(25)  NULL,eventos_linea_v  VARCHAR(25)  NULL,eventos_red_r  VARCHAR(25)  NULL,eventos_red_v  VARCHAR(25)  NULL,falla_bateria_r  VARCHAR(25)  NULL,falla_bateria_v  VARCHAR(25)  NULL,falla_ac_r  VARCHAR(25)  NULL,falla_ac_v  VARCHAR(25)  NULL,dls_linea_r  VARCHAR(25)  NULL,dls_linea_v  VARCHAR(25)  NULL,dls_red_r  VARCHAR(25)  NULL,dls_red_v  VARCHAR(25)  NULL,dialer_r  VARCHAR(25)  NULL,dialer_v  VARCHAR(25)  NULL,falla_sirena_r  VARCHAR(25)  NULL,falla_sirena_v  VARCHAR(25)  NULL,observaciones  text  NULL, estacion VARCHAR(10) NULL, culminado VARCHAR (10) null)")
            dbs_mantenimiento.Execute("create table if not exists zonas (zona varchar(25) null,cuenta_mst varchar(25) null,num_part varchar(25) null,descripcion varchar(255) null,correccion text null,prueba_r varchar(25) null,prueba_v varchar(25) null,id_cli varchar(255) null,id serial)")
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the client combo from `dbs`, with a leading empty entry that means no client filter.
    ''' When `var_estacion` is above zero, only that station's clients are listed.
    ''' </summary>
    Private Sub carga_cb1()
        Try
            Me.ComboBox2.Items.Clear()
            ComboBox2.Items.Add("")
            Dim rs As New ADODB.Recordset
            With rs
                If var_estacion > 0 Then
                    .Open("select cuenta,nombre from cliente where estacion = '" & var_estacion & "' order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                Else
                    .Open("select cuenta,nombre from cliente order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                End If
                Do While Not .EOF
                    ' Entries have the form "name - account". Other handlers depend on this
                    ' layout: for "ACME - 0123" (length 11), `Right(...,4)` gives "0123" and
                    ' `Left(..., 11-7)` gives "ACME". Both rely on the account being exactly 4
                    ' characters.
                    Me.ComboBox2.Items.Add(.Fields("nombre").Value.ToString & " - " & .Fields("cuenta").Value.ToString)
                    .MoveNext()
                Loop
                .Close()
            End With
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Requires a client to be chosen. It inserts a new visit row, takes its id, copies the
    ''' client's zones into the visit, audits the action, and opens `Frm_mantenimiento` modally on
    ''' the new record.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If Me.ComboBox2.Text <> "" Then
                Dim cuenta_mant As String = Microsoft.VisualBasic.Right(Me.ComboBox2.Text, 4)
                Dim nombre_mant As String = Microsoft.VisualBasic.Left(Me.ComboBox2.Text, Len(Me.ComboBox2.Text) - 7)
                ' The station is stored as `var_estacion`, or as '0' when no station is set.
                If var_estacion > 0 Then
                    dbs_mantenimiento.Execute("Insert into registros (cuenta,nombre,estacion)values('" & Replace(cuenta_mant, "'", "''") & "','" & Replace(nombre_mant, "'", "''") & "','" & var_estacion & "')")
                Else
                    dbs_mantenimiento.Execute("Insert into registros (cuenta,nombre,estacion)values('" & Replace(cuenta_mant, "'", "''") & "','" & Replace(nombre_mant, "'", "''") & "','0')")
                End If

                Frm_mantenimiento.cargar = True
                Frm_mantenimiento.limpia_crt()
                Frm_mantenimiento.Label19.Text = cuenta_mant
                Frm_mantenimiento.Label18.Text = nombre_mant
                Dim rs As New ADODB.Recordset
                With rs
                    ' The new record's id is the highest id, taken from the last row of the ids in order.
                    .Open("select id from registros order by id", dbs_mantenimiento, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not .EOF Then
                        .MoveLast()
                        Frm_mantenimiento.carga_estado(Val(.Fields("id").Value.ToString))
                        Dim rs2 As New ADODB.Recordset
                        With rs2
                            ' The zones come from the shared `dbs` connection and are written into
                            ' the maintenance `zonas` table. Setting `id_cli` to the new visit id
                            ' ties each copy to that visit. `correccion`, `prueba_r` and
                            ' `prueba_v` are left NULL.
                            .Open("select * from zonas where cuenta_mst = '" & Replace(cuenta_mant, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            Do While Not .EOF
                                dbs_mantenimiento.Execute("insert into zonas (zona,cuenta_mst,num_part,descripcion,id_cli) values ('" & Replace(.Fields("zona").Value.ToString, "'", "''") & "','" & Replace(.Fields("cuenta_mst").Value.ToString, "'", "''") & "','" & Replace(.Fields("num_part").Value.ToString, "'", "''") & "','" & Replace(.Fields("descripcion").Value.ToString, "'", "''") & "','" & rs.Fields("id").Value.ToString & "')")
                                .MoveNext()
                            Loop
                            .Close()
                        End With
                    End If
                    .Close()
                End With

                ' The audit values are taken from controls on `frm_client` and `Frmmon`, plus
                ' `hora_mon` and `operador_trn`.
                hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "AGREGA REGISTRO", "AGREGA MANTENIMIENTO", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                Frm_mantenimiento.carga_db(dbs_mantenimiento)

                Frm_mantenimiento.TopLevel = True
                ' `ShowDialog` blocks until the visit form closes.
                Frm_mantenimiento.ShowDialog()
            Else
                ' If `idioma` is neither value, no message is shown. The same holds for the other
                ' language branches in this form.
                If idioma = "English" Then
                    MsgBox("Choose a Client", , "Error")
                ElseIf idioma = "Español" Then
                    MsgBox("Elija un Cliente", , "Error")
                End If

            End If

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the `registros` row whose id sits in column 5 of the focused item, after a Yes/No
    ''' confirmation. It then reloads the list with no filter and writes an audit entry.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Me.ListView1.Items.Count > 0 Then
            If Me.ListView1.SelectedItems.Count > 0 Then
                Dim res_elim As String
                If idioma = "English" Then
                    res_elim = MsgBox("Want to Delete the Record?", MsgBoxStyle.YesNo, "Remove")
                ElseIf idioma = "Español" Then
                    res_elim = MsgBox("Desea Eliminar el Registro?", MsgBoxStyle.YesNo, "Eliminar")
                End If

                If res_elim = MsgBoxResult.Yes Then
                    dbs_mantenimiento.Execute("delete from registros where id = " & Me.ListView1.FocusedItem.SubItems(5).Text)
                    ' Reloading with "" drops any client, account or date filter that was active.
                    actualiza_lv("")
                    hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "ELIMINA REGISTRO", "ELIMINA MANTENIMIENTO", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                End If
            Else
                If idioma = "English" Then
                    MsgBox("Choose a Register", , "Error")
                ElseIf idioma = "Español" Then
                    MsgBox("Elija un Registro", , "Error")
                End If
            End If
        Else
            If idioma = "English" Then
                MsgBox("No Registers Delete", , "Error")
            ElseIf idioma = "Español" Then
                MsgBox("No Existen Registros a Borrar", , "Error")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lets through letters, digits, control keys, separators and punctuation, except the single
    ''' and double quote. Every other character (for example symbols) is rejected.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then : e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then : e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then : e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' `e.Handled` arrives False, so this comparison is True only when the key is a single
            ' quote. The next test works the same way for the double quote.
            If (e.KeyChar <> Chr(39)) = e.Handled Then : e.Handled = True
            ElseIf (e.KeyChar <> Chr(34)) = e.Handled Then : e.Handled = True
            Else : e.Handled = False
            End If
        Else : e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Filters by the start-date range, plus the chosen client's account if one is selected. An
    ''' inverted range only shows a message. The end date is inclusive, because BETWEEN compares the
    ''' yyyy-MM-dd text.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Dim f_ini As String = Format(DateTimePicker1.Value, "yyyy-MM-dd")
            Dim f_fin As String = Format(DateTimePicker2.Value, "yyyy-MM-dd")
            ' This compares the full picker values, time of day included, not only the dates
            ' formatted above.
            If DateTimePicker1.Value > DateTimePicker2.Value Then
                If idioma = "English" Then
                    MsgBox("The Date Range is Wrong")
                Else
                    MsgBox("El intervalo de Fechas es Incorrecto")
                End If
            Else
                If Me.ComboBox2.Text <> "" Then
                    actualiza_lv("where cuenta = '" & Replace(Microsoft.VisualBasic.Right(Me.ComboBox2.Text, 4), "'", "''") & "' and fecha_ini between '" & f_ini & "' and '" & f_fin & "'")
                Else
                    actualiza_lv("where fecha_ini between '" & f_ini & "' and '" & f_fin & "'")
                End If

            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Filters by the typed account only when Enter is pressed and exactly 4 characters are
    ''' present, matching the 4-character account used in the combo.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        Try
            If Me.TextBox1.Text <> "" Then
                If Len(Me.TextBox1.Text) = 4 Then
                    If e.KeyCode = Keys.Enter Then
                        actualiza_lv("where cuenta = '" & Replace(Me.TextBox1.Text, "'", "''") & "'")
                    End If
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected visit non-modally. `cargar` is set and the form is cleared before the
    ''' record and connection are loaded.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Try
            If Me.ListView1.Items.Count > 0 Then
                If Me.ListView1.SelectedItems.Count > 0 Then
                    Frm_mantenimiento.cargar = True
                    Frm_mantenimiento.limpia_crt()
                    Frm_mantenimiento.carga_estado(Val(Me.ListView1.FocusedItem.SubItems(5).Text))
                    Frm_mantenimiento.carga_db(dbs_mantenimiento)
                    Frm_mantenimiento.Show()
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' State above zero means the connection is open. Any error while closing is ignored.
    ''' </summary>
    Private Sub Frm_mantenimiento_list_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        Try
            If Not dbs_mantenimiento Is Nothing Then
                If dbs_mantenimiento.State > 0 Then
                    dbs_mantenimiento.Close()
                End If
                dbs_mantenimiento = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the reports form modally. Errors are cleared without a message.
    ''' </summary>
    Private Sub ReportesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportesToolStripMenuItem.Click
        Try
            frm_rep_mant.TopLevel = True
            frm_rep_mant.ShowDialog()
        Catch ex As Exception
            Err.Clear()

        End Try
    End Sub

    ''' <summary>
    ''' Choosing a client lists only its account. The blank entry lists the newest 100 visits of all
    ''' clients.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try
            If Me.ComboBox2.Text <> "" Then
                actualiza_lv("where cuenta = '" & Replace(Microsoft.VisualBasic.Right(Me.ComboBox2.Text, 4), "'", "''") & "'")
            Else
                actualiza_lv("")
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
