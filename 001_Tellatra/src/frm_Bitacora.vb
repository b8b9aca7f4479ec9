Imports ADODB
Public Class frm_Bitacora
    ''' <summary>
    ''' lengua applies the form's translated captions; Load calls its lgj_frm_bitacora before any
    ''' data is read.
    ''' </summary>
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Recordset over the particiones table, opened in Load and kept open until FormClosing. The
    ''' account and partition handlers requery it, filter it and then clear the filter each time.
    ''' </summary>
    Dim rst92 As Recordset = New Recordset
    Dim fecha_rst As Date
    Dim hora_rst As Date
    Dim i_l2 As Integer
    Dim db_name As String
    ''' <summary>
    ''' Account code of the customer being worked on. It is set from the partition rows when a
    ''' customer is picked and from the current logbook row while browsing. It selects which
    ''' historia rows rst60 opens.
    ''' </summary>
    Dim cuenta7 As String
    Dim nombre7 As String
    ''' <summary>
    ''' Connection to the logbook database. dat_file creates it. It is closed when the date picker's
    ''' calendar closes and again when the form closes.
    ''' </summary>
    Dim dbs_bit As Connection
    ''' <summary>
    ''' Partition number of the entry being edited, taken from the first three characters of the
    ''' partition list text or from the current row.
    ''' </summary>
    Dim num_part7 As String
    Dim db_ch As Integer
    Dim db_ch1 As Integer
    Public db_file As String
    Public db_file1 As String
    Public db_file2 As String

    ''' <summary>
    ''' Escapes a value for a single-quoted MySQL literal by doubling backslashes and single quotes.
    ''' For example, O'Hara\2 becomes O''Hara\\2, so the quote cannot end the literal early.
    ''' </summary>
    Private Function sql_txt(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Shows the first logbook entry. The recordset is requeried first, so rows that other code
    ''' added or deleted since it was opened are included before moving to row one.
    ''' </summary>
    Private Sub inicio()
        Try
            rst60.Requery(-1)
            rst60.MoveFirst()
            ' The stored value goes through CDate and back out in short-date form. A fecha value
            ' CDate cannot parse raises an error, which ends in the Catch message.
            DateTimePicker2.Text = FormatDateTime(CDate(rst60.Fields("fecha").Value.ToString), DateFormat.ShortDate)
            DateTimePicker3.Text = FormatDateTime(CDate(rst60.Fields("hora").Value.ToString), DateFormat.LongTime)
            cuenta7 = rst60.Fields("cuenta_mst").Value.ToString
            ' Rebuilds the same "number - name" text that the partition list items use, so the
            ' list shows the row's partition.
            ComboBox2.Text = rst60.Fields("num_part").Value.ToString & " - " & rst60.Fields("particion").Value.ToString
            ComboBox3.Text = rst60.Fields("tipo").Value.ToString
            TextBox1.Text = rst60.Fields("descripcion").Value.ToString
            ' A NULL comment and an empty comment both leave the notes box blank, so text from the
            ' previously shown row never remains.
            If Not IsDBNull(rst60.Fields("comentario").Value) Then
                If rst60.Fields("comentario").Value.ToString <> "" Then
                    TextBox2.Text = rst60.Fields("comentario").Value.ToString
                Else
                    TextBox2.Text = ""
                End If
            Else
                TextBox2.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Steps one entry back without requerying. Stepping past the first row triggers the BOF
    ''' branch, which returns to row one, so the display stays on the first entry instead of going
    ''' blank.
    ''' </summary>
    Private Sub anterior()
        Try
            rst60.MovePrevious()

            If Not rst60.BOF Then
                DateTimePicker2.Text = FormatDateTime(CDate(rst60.Fields("fecha").Value.ToString), DateFormat.ShortDate)
                DateTimePicker3.Text = FormatDateTime(CDate(rst60.Fields("hora").Value.ToString), DateFormat.LongTime)


                cuenta7 = rst60.Fields("cuenta_mst").Value.ToString
                ComboBox2.Text = rst60.Fields("num_part").Value.ToString & " - " & rst60.Fields("particion").Value.ToString
                ComboBox3.Text = rst60.Fields("tipo").Value.ToString
                TextBox1.Text = rst60.Fields("descripcion").Value.ToString
                If Not IsDBNull(rst60.Fields("comentario").Value) Then
                    If rst60.Fields("comentario").Value.ToString <> "" Then
                        TextBox2.Text = rst60.Fields("comentario").Value.ToString
                    Else
                        TextBox2.Text = ""
                    End If
                Else
                    TextBox2.Text = ""
                End If
            Else
                ' MovePrevious from the first row leaves the cursor before the start, so it is
                ' brought back to the first row before the fields are read.
                rst60.MoveFirst()
                DateTimePicker2.Text = FormatDateTime(CDate(rst60.Fields("fecha").Value.ToString), DateFormat.ShortDate)
                DateTimePicker3.Text = FormatDateTime(CDate(rst60.Fields("hora").Value.ToString), DateFormat.LongTime)

                cuenta7 = rst60.Fields("cuenta_mst").Value.ToString
                ComboBox2.Text = rst60.Fields("num_part").Value.ToString & " - " & rst60.Fields("particion").Value.ToString
                ComboBox3.Text = rst60.Fields("tipo").Value.ToString
                TextBox1.Text = rst60.Fields("descripcion").Value.ToString
                If Not IsDBNull(rst60.Fields("comentario").Value) Then
                    If rst60.Fields("comentario").Value.ToString <> "" Then
                        TextBox2.Text = rst60.Fields("comentario").Value.ToString
                    Else
                        TextBox2.Text = ""
                    End If
                Else
                    TextBox2.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Steps one entry forward without requerying. Stepping past the last row moves back onto the
    ''' last row, so pressing Next repeatedly stops on the final entry.
    ''' </summary>
    Private Sub siguiente()
        Try

            rst60.MoveNext()

            If Not rst60.EOF Then
                ' CDate is given the field value directly here, whereas inicio and anterior first
                ' convert it to a string.
                DateTimePicker2.Text = FormatDateTime(CDate(rst60.Fields("fecha").Value), DateFormat.ShortDate)
                DateTimePicker3.Text = FormatDateTime(CDate(rst60.Fields("hora").Value), DateFormat.LongTime)
                cuenta7 = rst60.Fields("cuenta_mst").Value.ToString
                ComboBox2.Text = rst60.Fields("num_part").Value.ToString & " - " & rst60.Fields("particion").Value.ToString
                ComboBox3.Text = rst60.Fields("tipo").Value.ToString
                TextBox1.Text = rst60.Fields("descripcion").Value.ToString
                If Not IsDBNull(rst60.Fields("comentario").Value) Then
                    If rst60.Fields("comentario").Value.ToString <> "" Then
                        TextBox2.Text = rst60.Fields("comentario").Value.ToString
                    Else
                        TextBox2.Text = ""
                    End If
                Else
                    TextBox2.Text = ""
                End If

            Else
                ' MoveNext from the last row leaves the cursor at EOF, where the fields cannot be
                ' read, so it returns to the last row.
                rst60.MoveLast()
                DateTimePicker2.Text = FormatDateTime(CDate(rst60.Fields("fecha").Value), DateFormat.ShortDate)
                DateTimePicker3.Text = FormatDateTime(CDate(rst60.Fields("hora").Value), DateFormat.LongTime)
                cuenta7 = rst60.Fields("cuenta_mst").Value.ToString
                ComboBox2.Text = rst60.Fields("num_part").Value.ToString & " - " & rst60.Fields("particion").Value.ToString
                ComboBox3.Text = rst60.Fields("tipo").Value.ToString
                TextBox1.Text = rst60.Fields("descripcion").Value.ToString
                If Not IsDBNull(rst60.Fields("comentario").Value) Then
                    If rst60.Fields("comentario").Value.ToString <> "" Then
                        TextBox2.Text = rst60.Fields("comentario").Value.ToString
                    Else
                        TextBox2.Text = ""
                    End If
                Else
                    TextBox2.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the newest entry. It requeries first, so an entry saved on this screen or elsewhere
    ''' since the recordset was opened becomes the last row.
    ''' </summary>
    Private Sub ultimo()
        Try
            rst60.Requery(-1)
            rst60.MoveLast()

            ' The stored yyyy-MM-dd text goes through CDate and back out in the pickers' own
            ' format, as in the other navigation routines.
            DateTimePicker2.Text = FormatDateTime(CDate(rst60.Fields("fecha").Value.ToString), DateFormat.ShortDate)
            DateTimePicker3.Text = FormatDateTime(CDate(rst60.Fields("hora").Value.ToString), DateFormat.LongTime)
            cuenta7 = rst60.Fields("cuenta_mst").Value.ToString
            ComboBox2.Text = rst60.Fields("num_part").Value.ToString & " - " & rst60.Fields("particion").Value.ToString
            ComboBox3.Text = rst60.Fields("tipo").Value.ToString
            TextBox1.Text = rst60.Fields("descripcion").Value.ToString
            If Not IsDBNull(rst60.Fields("comentario").Value) Then
                If rst60.Fields("comentario").Value.ToString <> "" Then
                    TextBox2.Text = rst60.Fields("comentario").Value.ToString
                Else
                    TextBox2.Text = ""
                End If
            Else
                TextBox2.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Makes sure the logbook schema exists and opens dbs_bit on it. If the schemata lookup finds
    ''' no row, crear_basdat creates the schema before carga_db connects. Otherwise carga_db
    ''' connects directly.
    ''' </summary>
    Private Sub dat_file()
        ' This local name hides the form field of the same name, so the field is never set here.
        Dim db_name As String
        Dim rs_bit As Recordset = Nothing
        dbs_bit = New Connection
        Try
            db_name = "bit_Tellatra"
            ' A failed pass closes rs_bit and base_ver, reconnects through base_datver and tries
            ' once more; a second failure goes to the outer Catch.
            Dim intentos As Integer = 0
            Do While (1)

                Try
                    rs_bit = New Recordset
                    ' The schemata table is named without a schema, so base_ver must already be on
                    ' the schema that holds it.
                    rs_bit.Open("select schema_name from schemata WHERE schema_name = '" & db_name & "'", base_ver)
                    If rs_bit.EOF Then
                        If crear_basdat(base_ver, db_name) Then

                            If carga_db(dbs_bit, db_name) Then

                            End If
                        End If
                    Else
                        carga_db(dbs_bit, db_name)
                    End If
                    ' Reached only after a successful pass. Exit Do is the only way out of the
                    ' loop.
                    rs_bit.Close()
                    rs_bit = Nothing
                    Exit Do

                Catch ex As Exception

                    ' A recordset that is still open is closed. One that never opened is released
                    ' instead.
                    If Not rs_bit Is Nothing Then
                        If rs_bit.State > 0 Then
                            rs_bit.Close()
                        Else
                            rs_bit = Nothing
                        End If
                    End If
                    Err.Clear()

                    ' base_ver is closed or released so that base_datver builds a fresh connection
                    ' before the next attempt.
                    If Not base_ver Is Nothing Then
                        If base_ver.State > 0 Then
                            base_ver.Close()
                        Else
                            base_ver = Nothing
                        End If
                    End If
                    Call base_datver()
                    intentos += 1
                    If intentos > 1 Then Throw

                End Try
            Loop

        Catch ex As Exception
            If rs.State > 0 Then
                rs.Close()
            End If
            MsgBox(ex.Message)
            Err.Clear()

        End Try

    End Sub

    ''' <summary>
    ''' Runs when a customer is picked. It resets the entry panel, fills the partition list for that
    ''' account, makes sure the historia table has the estacion column, and reopens rst60 on this
    ''' account's entries for the current station, showing the newest one.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' The blank item added in Load counts as no customer and only produces a warning.
            If ComboBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Select Customer", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Elija un Cliente", MsgBoxStyle.Exclamation)
                End If
            Else
                ComboBox2.Items.Clear()
                ComboBox3.Text = ""
                ComboBox2.Text = ""
                TextBox1.Text = ""
                TextBox2.Text = ""
                DateTimePicker2.Text = Format(Now.ToUniversalTime.ToLocalTime(), "dd/MM/yyyy")
                DateTimePicker3.Text = FormatDateTime(Now.ToUniversalTime.ToLocalTime(), DateFormat.LongTime)
                ' The entry panel stays locked until New or Modify is pressed.
                GroupBox3.Enabled = False

                rst92.Requery(-1)
                cuenta7 = ""
                ' List items read "name - code", so the last four characters are the account code.
                ' For "ACME - 0123" the filter becomes cuenta_mst = '0123'. This assumes
                ' four-character account codes.
                rst92.Filter = "cuenta_mst = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'"
                Do While Not rst92.EOF

                    ' The full "name - code" text must match as well, so a partition row is listed
                    ' only if its stored customer name agrees with the chosen item.
                    If rst92.Fields("nom_cuenta").Value.ToString & " - " & rst92.Fields("cuenta_mst").Value.ToString = ComboBox1.Text Then
                        cuenta7 = rst92.Fields("cuenta_mst").Value.ToString
                        ComboBox2.Items.Add(rst92.Fields("num_part").Value.ToString & " - " & rst92.Fields("particion").Value.ToString)
                    End If
                    rst92.MoveNext()
                Loop
                ' The filter is cleared so that later requeries and scans of rst92 see every
                ' partition row again.
                rst92.Filter = ""

                ' Creates the logbook table on first use. fecha is text, and Save writes it as
                ' yyyy-MM-dd.
                dbs_bit.Execute("CREATE TABLE if not exists historia (fecha  VARCHAR(255)  NULL,hora  TIME  NULL,nombre  VARCHAR(255)  NULL,particion  VARCHAR(255)  NULL,tipo  VARCHAR(255)  NULL,codigo  VARCHAR(255)  NULL,id serial,descripcion  TEXT  NULL,comentario  TEXT  NULL,num_part  VARCHAR(255)  NULL,cuenta_mst  VARCHAR(255)  NULL,prioridad  VARCHAR(255)  NULL,estacion  VARCHAR(255)  NULL,opr  VARCHAR(255)  NULL)")

                ' Runs after the CREATE so that tables made before the estacion column existed
                ' gain it. When the column is already there, the ALTER fails and On Error Resume
                ' Next hides the error.
                estacion_add(dbs_bit, "historia")
                ' The previous customer's recordset is closed first. Any AddNew or edit still
                ' pending on it is cancelled, so it is not written to the new customer's data.
                If rst60.State > 0 Then

                    If Not rst60.BOF And Not rst60.EOF Then
                        If rst60.EditMode > 0 Then
                            rst60.CancelUpdate()
                        End If

                    End If
                    rst60.Close()
                End If
                ' Label12 on Frmmon carries the station number. A positive number limits the
                ' entries to that station, zero selects rows stored with estacion '0', and a
                ' negative value matches neither branch, leaving rst60 unopened.
                If Val(Frmmon.Label12.Text) > 0 Then
                    rst60.Open("select * from historia where  cuenta_mst = '" & sql_txt(cuenta7) & "' and estacion = '" & sql_txt(Frmmon.Label12.Text) & "'", dbs_bit, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                ElseIf Val(Frmmon.Label12.Text) = 0 Then
                    rst60.Open("select * from historia where  cuenta_mst = '" & sql_txt(cuenta7) & "' and estacion = '0'", dbs_bit, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                End If
                ' When the account has entries, the newest one is displayed and Modify is enabled.
                ' With no entries, the cleared panel stays as it is.
                If Not rst60.EOF Then
                    rst60.MoveLast()
                    DateTimePicker2.Text = FormatDateTime(CDate(rst60.Fields("fecha").Value), DateFormat.ShortDate)
                    DateTimePicker3.Text = FormatDateTime(CDate(rst60.Fields("hora").Value), DateFormat.LongTime)
                    ComboBox2.Text = rst60.Fields("num_part").Value.ToString & " - " & rst60.Fields("particion").Value.ToString
                    ComboBox3.Text = rst60.Fields("tipo").Value.ToString
                    TextBox1.Text = rst60.Fields("descripcion").Value.ToString
                    If Not IsDBNull(rst60.Fields("comentario").Value) Then
                        If rst60.Fields("comentario").Value.ToString <> "" Then
                            TextBox2.Text = rst60.Fields("comentario").Value.ToString
                        End If
                    End If
                    Button3.Enabled = True
                End If

                Button1.Enabled = True
                Button4.Enabled = True
                Button5.Enabled = False
                Button2.Enabled = False
                ' The navigation buttons are usable only when the cursor sits on a real row, which
                ' happens when at least one entry was found.
                If Not rst60.BOF And Not rst60.EOF Then
                    Button6.Enabled = True
                    Button7.Enabled = True
                    Button8.Enabled = True
                    Button9.Enabled = True
                    GroupBox1.Enabled = True
                Else
                    Button6.Enabled = False
                    Button7.Enabled = False
                    Button8.Enabled = False
                    Button9.Enabled = False
                    GroupBox1.Enabled = False
                End If
            End If

        Catch ex As Exception

            ' On any failure the half-opened recordset is closed and the partition filter is
            ' cleared, so the next customer pick starts from a clean state.
            If rst60.State > 0 Then
                If Not rst60.BOF And Not rst60.EOF Then
                    If rst60.EditMode > 0 Then
                        rst60.CancelUpdate()
                    End If
                End If
                rst60.Close()
            End If
            rst92.Filter = ""
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Adds the estacion column to the given table. On Error Resume Next turns a failure, such as
    ''' the column already existing, into a silent no-op.
    ''' </summary>
    Private Sub estacion_add(ByVal dbs_bit As Connection, ByVal tabla As String)
        On Error Resume Next
        dbs_bit.Execute("alter table " & tabla & " add estacion VARCHAR(255) NULL")
    End Sub

    ''' <summary>
    ''' Typed letters in the event-type box are forced to upper case. Digits, control keys and
    ''' spaces pass through, and other symbols are rejected.
    ''' </summary>
    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress
        If (Char.IsLetterOrDigit(e.KeyChar)) Then
            e.Handled = False
            If Char.IsLower(e.KeyChar) Then e.KeyChar = UCase(e.KeyChar)
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' e.Handled arrives as False, so this test is true only when the key is an apostrophe,
            ' and that key is swallowed. For a comma, (KeyChar <> "'") is True, which does not
            ' equal False, so the check moves on to the next test.
            If (e.Handled = (e.KeyChar <> "'")) Then
                e.Handled = True
            ElseIf (e.Handled = (e.KeyChar <> """")) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Upper-cases typed letters. The partition list is a drop-down list, so typing only searches
    ''' the list.
    ''' </summary>
    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        If Char.IsLower(e.KeyChar) Then e.KeyChar = UCase(e.KeyChar)
    End Sub

    ''' <summary>
    ''' When focus leaves the partition list, the partition number of the chosen item is looked up.
    ''' This repeats the account filter and name check from the customer handler.
    ''' </summary>
    Private Sub ComboBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.Leave
        Try


            rst92.Requery(-1)
            rst92.Filter = "cuenta_mst = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'"
            Do While Not rst92.EOF

                If rst92.Fields("nom_cuenta").Value.ToString & " - " & rst92.Fields("cuenta_mst").Value.ToString = ComboBox1.Text Then

                    ' The first three characters of the item are compared. For "001 - SALA" that
                    ' is "001", which assumes three-character partition numbers.
                    If rst92.Fields("num_part").Value.ToString = Microsoft.VisualBasic.Left(ComboBox2.Text, 3) Then
                        num_part7 = rst92.Fields("num_part").Value.ToString
                        Exit Do
                    End If
                End If
                rst92.MoveNext()

            Loop
            rst92.Filter = ""
        Catch ex As Exception
            rst92.Filter = ""
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' First. Any pending AddNew or edit is cancelled before moving so that it is not saved
    ''' implicitly.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If Not rst60.BOF And Not rst60.EOF Then
            If rst60.EditMode > 0 Then
                rst60.CancelUpdate()
            End If
        End If

        ' BOF and EOF together mean the recordset has no rows. The three ElseIf branches cover
        ' every other combination, and all of them call inicio.
        If rst60.EOF And rst60.BOF Then
            If idioma = "English" Then
                MsgBox("No Records", MsgBoxStyle.OkOnly)
            Else
                MsgBox("No hay Registros", MsgBoxStyle.OkOnly)
            End If
        ElseIf Not rst60.EOF And Not rst60.BOF Then
            inicio()
        ElseIf Not rst60.BOF And rst60.EOF Then
            inicio()
        ElseIf Not rst60.EOF And rst60.BOF Then
            inicio()
        End If

    End Sub
    ''' <summary>
    ''' Cancel. It discards a pending AddNew or edit, moves to the last row and reloads the panel
    ''' from that row, then locks the panel again.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            If ComboBox1.Text <> "" Then
                Button1.Enabled = True
                Button4.Enabled = True
                Button5.Enabled = True
                Button2.Enabled = False
                Button6.Enabled = True
                Button7.Enabled = True
                Button8.Enabled = True
                Button9.Enabled = True
                If Not rst60.BOF And Not rst60.EOF Then
                    ' Cancelling an AddNew drops the unsaved row, and MoveLast puts the cursor
                    ' back on a stored entry before the fields are read.
                    If rst60.EditMode <> 0 Then
                        rst60.CancelUpdate()
                        If Not rst60.EOF Then
                            rst60.MoveLast()
                        End If
                    End If
                End If
                If Not rst60.EOF Then
                    DateTimePicker2.Text = FormatDateTime(CDate(rst60.Fields("fecha").Value), DateFormat.ShortDate)
                    DateTimePicker3.Text = FormatDateTime(CDate(rst60.Fields("hora").Value), DateFormat.LongTime)
                    cuenta7 = rst60.Fields("cuenta_mst").Value.ToString
                    ComboBox2.Text = rst60.Fields("num_part").Value.ToString & " - " & rst60.Fields("particion").Value.ToString
                    ComboBox3.Text = rst60.Fields("tipo").Value.ToString
                    TextBox1.Text = rst60.Fields("descripcion").Value.ToString
                    If Not IsDBNull(rst60.Fields("comentario").Value) Then
                        If rst60.Fields("comentario").Value.ToString <> "" Then
                            TextBox2.Text = rst60.Fields("comentario").Value.ToString
                        Else
                            TextBox2.Text = ""
                        End If
                    Else
                        TextBox2.Text = ""
                    End If
                    ' num_part7 is refreshed so that it matches the row now shown.
                    num_part7 = rst60.Fields("num_part").Value.ToString

                    Button3.Enabled = True
                End If
                GroupBox3.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Previous. It cancels pending changes and delegates to anterior unless the recordset is
    ''' empty.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If Not rst60.BOF And Not rst60.EOF Then
            If rst60.EditMode > 0 Then
                rst60.CancelUpdate()
            End If
        End If

        If rst60.EOF And rst60.BOF Then
            If idioma = "English" Then
                MsgBox("No Records", MsgBoxStyle.OkOnly)
            Else
                MsgBox("No hay Registros", MsgBoxStyle.OkOnly)
            End If
        ElseIf Not rst60.EOF And Not rst60.BOF Then
            anterior()
        ElseIf Not rst60.BOF And rst60.EOF Then
            anterior()
        ElseIf Not rst60.EOF And rst60.BOF Then
            anterior()
        End If

    End Sub
    ''' <summary>
    ''' Next. It cancels pending changes and delegates to siguiente unless the recordset is empty.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If Not rst60.BOF And Not rst60.EOF Then
            If rst60.EditMode > 0 Then
                rst60.CancelUpdate()
            End If
        End If

        If rst60.EOF And rst60.BOF Then
            If idioma = "English" Then
                MsgBox("No Records", MsgBoxStyle.OkOnly)
            Else
                MsgBox("No hay Registros", MsgBoxStyle.OkOnly)
            End If
        ElseIf Not rst60.EOF And Not rst60.BOF Then
            siguiente()
        ElseIf Not rst60.BOF And rst60.EOF Then
            siguiente()
        ElseIf Not rst60.EOF And rst60.BOF Then
            siguiente()
        End If

    End Sub
    ''' <summary>
    ''' Last. It cancels pending changes and delegates to ultimo, which requeries first.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If Not rst60.BOF And Not rst60.EOF Then
            If rst60.EditMode > 0 Then
                rst60.CancelUpdate()
            End If
        End If

        If rst60.EOF And rst60.BOF Then
            If idioma = "English" Then
                MsgBox("No Records", MsgBoxStyle.OkOnly)
            Else
                MsgBox("No hay Registros", MsgBoxStyle.OkOnly)
            End If
        ElseIf Not rst60.EOF And Not rst60.BOF Then
            ultimo()
        ElseIf Not rst60.BOF And rst60.EOF Then
            ultimo()
        ElseIf Not rst60.EOF And rst60.BOF Then
            ultimo()
        End If

    End Sub
    ''' <summary>
    ''' Delete. After a Yes answer the current row of rst60 is deleted. The controls are not
    ''' refreshed, so they keep showing the removed entry until the user navigates.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim intPregunta As String
        If ComboBox1.Text <> "" Then

            If idioma = "English" Then
                intPregunta = MsgBox("To Delete The Registry?", MsgBoxStyle.YesNo, "Borrar")
            Else
                intPregunta = MsgBox("Desea Borrar el Registro ?", MsgBoxStyle.YesNo, "Borrar")
            End If

            If intPregunta = vbYes And Not rst60.BOF And Not rst60.EOF Then
                ' With the optimistic lock used to open rst60, the row is removed at once, without
                ' a separate Update call.
                rst60.Delete()
                GroupBox3.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Modify. It loads the current row into the panel, unlocks the panel and leaves only Save and
    ''' Cancel active. The row enters edit mode when Save assigns its fields.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If ComboBox1.Text <> "" Then

                Button1.Enabled = False
                Button3.Enabled = False
                Button4.Enabled = False
                Button5.Enabled = True
                Button2.Enabled = True
                Button6.Enabled = False
                Button7.Enabled = False
                Button8.Enabled = False
                Button9.Enabled = False
                ' Reads the current row. Modify is enabled only after an account with entries was
                ' opened, so a row is expected here.
                DateTimePicker2.Text = FormatDateTime(CDate(rst60.Fields("fecha").Value), DateFormat.ShortDate)
                DateTimePicker3.Text = FormatDateTime(CDate(rst60.Fields("hora").Value), DateFormat.LongTime)

                cuenta7 = rst60.Fields("cuenta_mst").Value.ToString
                ComboBox2.Text = rst60.Fields("num_part").Value.ToString & " - " & rst60.Fields("particion").Value.ToString
                ComboBox3.Text = rst60.Fields("tipo").Value.ToString
                TextBox1.Text = rst60.Fields("descripcion").Value.ToString

                If Not IsDBNull(rst60.Fields("comentario").Value) Then
                    If rst60.Fields("comentario").Value.ToString <> "" Then
                        TextBox2.Text = rst60.Fields("comentario").Value.ToString
                    Else
                        TextBox2.Text = ""
                    End If
                Else
                    TextBox2.Text = ""
                End If
                num_part7 = rst60.Fields("num_part").Value.ToString
                GroupBox3.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Save. It writes the panel into the current row of rst60, which is either the blank row that
    ''' New started or the existing row that Modify loaded, and commits it with Update. Customer,
    ''' partition, event type and description are required.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If ComboBox1.Text <> "" And ComboBox2.Text <> "" And ComboBox3.Text <> "" And TextBox1.Text <> "" Then
                Button1.Enabled = True
                Button3.Enabled = True
                Button4.Enabled = True
                Button5.Enabled = True
                Button2.Enabled = False
                Button6.Enabled = True
                Button7.Enabled = True
                Button8.Enabled = True
                Button9.Enabled = True
                ' Stored as text in yyyy-MM-dd form regardless of the display format. For example,
                ' 5 March 2024 is stored as 2024-03-05.
                rst60.Fields("fecha").Value = Format(DateTimePicker2.Value, "yyyy-MM-dd")
                rst60.Fields("hora").Value = Format(DateTimePicker3.Value, "HH:mm:ss")
                rst60.Fields("cuenta_mst").Value = Microsoft.VisualBasic.Right(ComboBox1.Text, 4)

                ' Every entry written from this screen gets the fixed priority 7 and the code
                ' RMBT.
                rst60.Fields("prioridad").Value = "7"
                ' Removes the " - " and the four-character code from the customer item. For "ACME
                ' - 0123" (length 11), the left 5 characters are kept and trimmed to "ACME".
                rst60.Fields("nombre").Value = Trim(Microsoft.VisualBasic.Left(ComboBox1.Text, Len(ComboBox1.Text) - 6))
                ' For "001 - SALA" (length 10), the right 5 characters are " SALA", and the trim
                ' leaves "SALA". This assumes a three-character number before " - ".
                rst60.Fields("particion").Value = Trim(Microsoft.VisualBasic.Right(ComboBox2.Text, Len(ComboBox2.Text) - 5))
                rst60.Fields("tipo").Value = ComboBox3.Text
                rst60.Fields("codigo").Value = "RMBT"
                rst60.Fields("descripcion").Value = TextBox1.Text
                rst60.Fields("comentario").Value = TextBox2.Text
                rst60.Fields("num_part").Value = Trim(Microsoft.VisualBasic.Left(ComboBox2.Text, 3))
                ' Station and operator are taken from Frmmon's labels. The station value is what
                ' the customer handler filters on when it reopens the account.
                rst60.Fields("estacion").Value = Frmmon.Label12.Text
                rst60.Fields("opr").Value = Frmmon.Label3.Text

                ' Commits the new or changed row. If it fails, the Catch cancels the pending
                ' change, so the row is not left half-edited.
                rst60.Update()
                GroupBox3.Enabled = False
                ' The navigation box is disabled while the account has no entries; a saved entry
                ' gives it one.
                GroupBox1.Enabled = True
            Else
                If idioma = "English" Then
                    MsgBox("Fill in the required fields for Registration Binnacle", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Rellene los campos necesarios para el Registro de Bitácora", MsgBoxStyle.Exclamation)
                End If
            End If
        Catch ex As Exception
            If Not rst60.BOF And Not rst60.EOF Then
                If rst60.EditMode <> 0 Then
                    rst60.CancelUpdate()
                End If
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' New. It starts a blank row with AddNew, clears the panel and unlocks it. Nothing is stored
    ''' until Save calls Update, and Cancel or a customer change discards the row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ComboBox1.Text <> "" Then
            Button1.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = True
            Button2.Enabled = True
            Button6.Enabled = False
            Button7.Enabled = False
            Button8.Enabled = False
            Button9.Enabled = False
            rst60.AddNew()
            ComboBox3.Text = ""
            ComboBox2.Text = ""
            TextBox1.Text = ""
            TextBox2.Text = ""
            ' A new entry starts with fecha_mon and hora_mon, not with the values of the row that
            ' was shown before.
            DateTimePicker2.Text = fecha_mon
            DateTimePicker3.Text = hora_mon
            GroupBox3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Closing the calendar drops the logbook connection, clears the form and calls dat_file to
    ''' open a fresh connection. The customer must then be picked again, and the panel and
    ''' navigation stay locked until that happens.
    ''' </summary>
    Private Sub DateTimePicker1_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.CloseUp
        dbs_bit.Close()
        If TextBox2.Text <> "" Then
            TextBox2.Text = ""

        End If
        If TextBox1.Text <> "" Then
            TextBox1.Text = ""
        End If

        If ComboBox2.Text <> "" Then
            ComboBox2.Text = ""
        End If
        If ComboBox3.Text <> "" Then
            If Not ComboBox3.Items.Contains("") Then ComboBox3.Items.Add("")
            ComboBox3.Text = ""
        End If
        If ComboBox1.Text <> "" Then
            ComboBox1.Text = ""
        End If

        dat_file()

        GroupBox3.Enabled = False
        GroupBox1.Enabled = False
    End Sub
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Releases everything the form opened. An unsaved AddNew or edit is cancelled rather than
    ''' written.
    ''' </summary>
    Private Sub frm_Bitacora_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        rst92.Close()
        If rst60.State > 0 Then

            If Not rst60.BOF And Not rst60.EOF Then
                If rst60.EditMode > 0 Then
                    rst60.CancelUpdate()
                End If
            End If
            rst60.Close()
        End If
        If (dbs_bit.State) > 0 Then
            dbs_bit.Close()
        End If
    End Sub

    ''' <summary>
    ''' F2 acts as Save. KeyPreview is set on the form, so this fires even while a child control has
    ''' focus.
    ''' </summary>
    Private Sub frm_Bitacora_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 AndAlso Button2.Enabled Then
            Me.Button2_Click(Button2, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Fills the customer list (limited to the current station when Label12 is positive) and the
    ''' event types, opens the partition recordset and finally connects to the logbook.
    ''' </summary>
    Private Sub frm_Bitacora_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_bitacora()
        Try

            DateTimePicker1.Text = FormatDateTime(Now.ToUniversalTime.ToLocalTime(), DateFormat.ShortDate)
            DateTimePicker3.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
            ComboBox1.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox2.Items.Clear()
            ' Each list starts with a blank item. ComboBox1 is sorted, so the blank stays first
            ' and means no customer is selected.
            ComboBox1.Items.Add("")
            ComboBox3.Items.Add("")
            ComboBox2.Items.Add("")

            ' rst92 stays open after Load because the partition handlers requery and filter it
            ' later.
            rst92.Open("select * from particiones", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Val(Frmmon.Label12.Text) > 0 Then
                ' Str puts a leading space before a positive number, for example " 3". The station
                ' is compared here as a number without quotes, while historia stores it as text.
                rst69.Open("select * from cliente where estacion = " & Str(Val(Frmmon.Label12.Text)), dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ElseIf Val(Frmmon.Label12.Text) = 0 Then
                rst69.Open("select * from cliente", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            End If

            Do While Not rst69.EOF
                ' Clients with an empty name are skipped. The rest appear as "name - account", the
                ' format the other handlers split back apart.
                If rst69.Fields("nombre").Value.ToString <> "" Then
                    ComboBox1.Items.Add(rst69.Fields("nombre").Value.ToString & " - " & rst69.Fields("cuenta").Value.ToString)
                End If
                rst69.MoveNext()
            Loop
            rst69.Close()
            rst71.Open("select * from tipos", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Do While Not rst71.EOF
                If Not IsDBNull(rst71.Fields("nombre").Value) Then
                    If rst71.Fields("nombre").Value.ToString <> "" Then
                        ComboBox3.Items.Add(rst71.Fields("nombre").Value.ToString)
                    End If
                End If
                rst71.MoveNext()
            Loop
            rst71.Close()

            ' Runs last, so the lists are already filled before dbs_bit is opened.
            dat_file()
        Catch ex As Exception
            ' If loading fails, any pending edits on the three shared recordsets are cancelled
            ' before the error is shown.
            If rst92.EditMode <> 0 Then
                rst92.CancelUpdate()
            End If
            If rst69.EditMode <> 0 Then
                rst69.CancelUpdate()
            End If
            If rst71.EditMode <> 0 Then
                rst71.CancelUpdate()
            End If
            MsgBox(ex.Message)
            Err.Clear()

        End Try

    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged

    End Sub

    ''' <summary>
    ''' Same key filter as the event-type box without the upper-casing: apostrophes, double quotes
    ''' and non-punctuation symbols are rejected.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        If (Char.IsLetterOrDigit(e.KeyChar)) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If (e.Handled = (e.KeyChar <> "'")) Then
                e.Handled = True
            ElseIf (e.Handled = (e.KeyChar <> """")) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        Dim dat As String
        Dim wordapp As New Object
        Dim strWord As String
        Try
            If e.KeyCode = Keys.F7 Then
                wordapp = CreateObject("Word.Application")
                wordapp.WordBasic.FileNew()
                wordapp.WordBasic.Insert(TextBox2.Text)
                wordapp.WordBasic.ToolsSpelling()
                wordapp.WordBasic.EditSelectAll()
                wordapp.WordBasic.SetDocumentVar("MyVar", wordapp.WordBasic.Selection)
                wordapp.Visible = False
                strWord = wordapp.WordBasic.GetDocumentVar("MyVar")
                dat = Microsoft.VisualBasic.Left(strWord, Len(strWord) - 1)
                TextBox2.Text = dat
                wordapp.Documents.Close(0)
                wordapp.Quit()
                wordapp = Nothing
                TextBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()

        End Try

    End Sub

    ''' <summary>
    ''' Same key filter for the notes box. Enter and other control keys pass, so multi-line notes
    ''' can still be typed.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If (Char.IsLetterOrDigit(e.KeyChar)) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If (e.Handled = (e.KeyChar <> "'")) Then
                e.Handled = True
            ElseIf (e.Handled = (e.KeyChar <> """")) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Every change, including text set by navigation or Save, goes through valida_textbox, and the
    ''' box's text is replaced with the result.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub

    ''' <summary>
    ''' The event-type text, typed or picked from the list, is passed through the same
    ''' valida_textbox step.
    ''' </summary>
    Private Sub ComboBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.TextChanged
        ComboBox3.Text = valida_textbox(ComboBox3.Text)
    End Sub

End Class
