Partial Public Class frm_client
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label

    Dim rst91 As ADODB.Recordset
    Dim borra As String

    ''' <summary>
    ''' Copies the account name in TextBox1 into nom_cuenta of nine tables for every row whose
    ''' cuenta_mst equals Label1. Each UPDATE has its own Try, so a failure on one table is
    ''' swallowed and the remaining tables are still updated. Doubling single quotes keeps a name
    ''' such as O'Brien inside the SQL literal as O''Brien.
    ''' </summary>
    Private Sub update_dat1()
        Try
            Try
                dbs.Execute("update particiones SET nom_cuenta = '" & Replace(TextBox1.Text, "'", "''") & "' where cuenta_mst = '" & Replace(Label1.Text, "'", "''") & "'")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                dbs.Execute("update usuarios set nom_cuenta = '" & Replace(TextBox1.Text, "'", "''") & "' where cuenta_mst = '" & Replace(Label1.Text, "'", "''") & "'")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                dbs.Execute("update camaraIP set nom_cuenta = '" & Replace(TextBox1.Text, "'", "''") & "' where cuenta_mst = '" & Replace(Label1.Text, "'", "''") & "'")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                dbs.Execute("update zonas set nom_cuenta = '" & Replace(TextBox1.Text, "'", "''") & "' where cuenta_mst = '" & Replace(Label1.Text, "'", "''") & "'")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                dbs.Execute("update autotest set nom_cuenta = '" & Replace(TextBox1.Text, "'", "''") & "' where cuenta_mst = '" & Replace(Label1.Text, "'", "''") & "'")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                dbs.Execute("update horario set nom_cuenta = '" & Replace(TextBox1.Text, "'", "''") & "' where cuenta_mst = '" & Replace(Label1.Text, "'", "''") & "'")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                dbs.Execute("update apertura set nom_cuenta = '" & Replace(TextBox1.Text, "'", "''") & "' where cuenta_mst = '" & Replace(Label1.Text, "'", "''") & "'")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                dbs.Execute("update cierre set nom_cuenta = '" & Replace(TextBox1.Text, "'", "''") & "' where cuenta_mst = '" & Replace(Label1.Text, "'", "''") & "'")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                dbs.Execute("update deshabilitada set nom_cuenta = '" & Replace(TextBox1.Text, "'", "''") & "' where cuenta_mst = '" & Replace(Label1.Text, "'", "''") & "'")
            Catch ex As Exception
                Err.Clear()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Shows in Label14 the name stored for the table number typed in ComboBox4, or a "nameless"
    ''' text when that name is Null or empty.
    ''' </summary>
    Private Sub tabla_call()
        Try
            ' Requery reloads the table list and leaves the cursor on the first row, so the
            ' forward Find below searches the whole set.
            rst19.Requery()
            ' Find starts at the current row (skip 0) and searches forward (direction 1). With no
            ' match the cursor ends at EOF and Label14 is left unchanged.
            rst19.Find("tabla = '" & ComboBox4.Text & "'", 0, 1)
            If rst19.EOF = False Then
                If ComboBox4.Text = rst19("tabla").Value.ToString Then
                    ' A Null name and an empty name both give the same fallback text in the
                    ' current language.
                    If Not IsDBNull(rst19("nombre").Value) Then
                        If rst19("nombre").Value.ToString <> "" Then
                            Label14.Text = rst19("nombre").Value.ToString
                        Else
                            If idioma = "English" Then
                                Label14.Text = "Table Nameless"
                            Else
                                Label14.Text = "Tabla Sin Nombre"
                            End If
                        End If
                    Else
                        If idioma = "English" Then
                            Label14.Text = "Table Nameless"
                        Else
                            Label14.Text = "Tabla Sin Nombre"
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the ComboBox3 list with the partition numbers of the account in Label1 and blanks
    ''' the detail fields. The typed partition text is kept so the user stays on the same partition.
    ''' Button4_Click calls this after a save so a newly inserted partition appears in the list.
    ''' </summary>
    Private Sub item_part()
        Try
            ' The text is saved in borra before the list is cleared and is written back once the
            ' list has been refilled.
            borra = ComboBox3.Text
            Me.ComboBox3.Items.Clear() ' elimina todos los items
            TextBox4.Text = ""
            ComboBox4.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = "" : TextBox7.Text = ""
            ComboBox5.Text = ""
            CheckBox1.Checked = False
            CheckBox4.Checked = False
            rst91.Requery()
            ' Filter limits rst91 to the rows of this account. It is cleared again on both the
            ' success path and the error path, because Button4_Click applies its own filter to the
            ' same recordset.
            rst91.Filter = "cuenta_mst = '" & Label1.Text & "'"
            Do Until rst91.EOF
                ComboBox3.Items.Add(rst91.Fields.Item("num_part").Value.ToString)
                rst91.MoveNext()
            Loop
            rst91.Filter = ""
            ComboBox3.Text = borra
        Catch ex As Exception
            rst91.Filter = ""
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the autotest controls consistent. Autotest cannot be ticked until a partition is
    ''' chosen. Unticking it resets the interval to zero and unticks synchronous test, which
    ''' Button4_Click refuses to save without autotest.
    ''' </summary>
    Private Sub CheckBox1_Click1(sender As Object, e As EventArgs) Handles CheckBox1.Click
        If CheckBox1.Checked = True And ComboBox3.Text = "" Then
            If idioma = "English" Then
                MsgBox("Choose or Create a Partition", MsgBoxStyle.Exclamation)
            Else
                MsgBox("Elija o Cree una Partición", MsgBoxStyle.Exclamation)
            End If
            ' Zero time is compared and set as the culture's long-time string, the same form
            ' Button4_Click checks for an unset interval.
            DateTimePicker1.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            CheckBox1.Checked = False
            Exit Sub
        Else
            If CheckBox1.Checked = False Then
                If DateTimePicker1.Text <> FormatDateTime(CDate("00:00:00"), DateFormat.LongTime) Then
                    DateTimePicker1.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                End If
                CheckBox2.Checked = False
            End If
        End If
    End Sub

    Private Sub ComboBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox3.KeyPress
        ' Only digits and control keys such as Backspace pass. Any other key is marked handled, so
        ' it never reaches the box.
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox3_Leave(sender As Object, e As EventArgs) Handles ComboBox3.Leave
        ' Only a length below three is refused: "07" and an empty box are rejected and focus is
        ' sent back, while "007" and "1234" pass.
        If Len(ComboBox3.Text) < 3 Then
            If idioma = "English" Then
                MsgBox("Enter 3 Digit Partition", MsgBoxStyle.Exclamation)
            Else
                MsgBox("Ingrese 3 Dígitos para Partición", MsgBoxStyle.Exclamation)
            End If
            ComboBox3.Focus()
            Exit Sub
        End If
        ' The selection handler is called directly with Nothing as its arguments, so typing a
        ' number loads that partition the same way choosing it from the list does.
        ComboBox3_SelectedIndexChanged(ComboBox3, Nothing)
    End Sub

    Private Sub frm_client_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The partition text is blanked before the recordsets are closed.
        ComboBox3.Text = ""
        rst69.Close()
        rst91.Close()
        rst82.Close()
        rst81.Close()
    End Sub

    Private Sub frm_client_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = 113 Then ' F2
            ' Button4_Click gets the key event arguments as plain EventArgs and never reads them.
            Button4_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Saves the partition shown on screen. The input is checked first. A filter on account and
    ''' partition number then chooses between UPDATE and INSERT. After the save, the inactivity
    ''' date, autotest and related data are refreshed, the list is rebuilt, the partition is
    ''' reloaded, and a schedule row is made if none exists.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            If ComboBox3.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter The Partition Number", vbOKOnly)
                Else
                    MsgBox("Ingrese el nùmero de Particiòn", vbOKOnly)
                End If
                Exit Sub
            End If
            If TextBox4.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Name of the Partition", vbOKOnly)
                Else
                    MsgBox("Ingrese el Nombre de la Particiòn", vbOKOnly)
                End If
                Exit Sub
            End If
            If ComboBox4.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Table Number")
                Else
                    MsgBox("Ingrese el Nùmero de Tabla", vbOKOnly)
                End If
                Exit Sub
            End If

            If TextBox4.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Name of the Partition", vbOKOnly)
                Else
                    MsgBox("Ingrese el Nombre de la Particiòn", vbOKOnly)
                End If
                Exit Sub
            End If
            ' Autotest with the interval still at zero time counts as unset. An interval such as
            ' 00:15:00 passes.
            If CheckBox1.Checked = True And DateTimePicker1.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime) Then
                If idioma = "English" Then
                    MsgBox("Enter the Interval Test", vbOKOnly)
                Else
                    MsgBox("Ingrese el Intervalo del Test", vbOKOnly)
                End If
                Exit Sub
            End If
            ' Synchronous test depends on autotest; the same pairing is kept by CheckBox1_Click1.
            If CheckBox2.Checked = True And CheckBox1.Checked = False Then
                If idioma = "English" Then
                    MsgBox("To Enable Synchro Must Enable Autotest", MsgBoxStyle.OkOnly)
                Else
                    MsgBox("Para Habilitar Sincrónico debe habilitar Autotest", MsgBoxStyle.OkOnly)
                End If
                Exit Sub
            End If

            rst91.Requery()
            ' For example, account "1234" with partition "001" matches the existing row, so it is
            ' updated. A new number such as "002" leaves the recordset at EOF, so a row is
            ' inserted.
            rst91.Filter = "cuenta_mst = '" & Label1.Text & "' and num_part = '" & ComboBox3.Text & "'"
            If rst91.EOF = False Then
                Try
                    ' Check box states are concatenated as the text True or False. The interval
                    ' goes through CDate and back to long-time format, so the stored text follows
                    ' the current culture.
                    dbs.Execute("UPDATE particiones Set particion = '" & Replace(TextBox4.Text, "'", "''") & "', tabla = '" & Replace(ComboBox4.Text, "'", "''") & "', nom_cuenta = '" & Replace(TextBox1.Text, "'", "''") & "', test = '" & CheckBox1.Checked & "', intervalo = '" & FormatDateTime(CDate(DateTimePicker1.Text), DateFormat.LongTime) & "', telefono1 = '" & Replace(TextBox5.Text, "'", "''") & "', telefono2 = '" & Replace(TextBox6.Text, "'", "''") & "', sincronico = '" & CheckBox2.Checked & "', telefono3 = '" & Replace(TextBox7.Text, "'", "''") & "',inactividad = '" & Replace(ComboBox5.Text, "'", "''") & "', llamada = '" & CheckBox3.Checked & "', ctr_apertura = '" & CheckBox4.Checked & "' WHERE cuenta_mst = '" & Replace(Label1.Text, "'", "''") & "' and num_part = '" & Replace(ComboBox3.Text, "'", "''") & "'")
                    If idioma = "English" Then
                        ' hist_aud is called only when the Execute above succeeded, because an
                        ' error jumps to the Catch below. A failed update therefore writes no
                        ' audit entry, and its error is passed to the outer handler, which shows it.
                        hist_aud(Label1.Text, ComboBox3.Text, "CONFIGURATION CHANGE", "CHANGE DATA PARTITION", hora_mon & " - " & operador_trn & " - Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    Else
                        hist_aud(Label1.Text, ComboBox3.Text, "CAMBIO CONFIGURACION", "CAMBIO DATOS PARTICION", hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    End If
                Catch ex As Exception
                    Throw
                End Try
            ElseIf rst91.EOF = True Then
                Try
                    ' The column order in this INSERT differs from the UPDATE (telefono3 before
                    ' inactividad, llamada before sincronico). The values follow the column list
                    ' of this statement.
                    dbs.Execute("insert into particiones (num_part,particion,cuenta_mst,tabla,nom_cuenta,test,intervalo,telefono1,telefono2,telefono3,inactividad,llamada,sincronico,ctr_apertura) VALUES ('" & Replace(ComboBox3.Text, "'", "''") & "','" & Replace(TextBox4.Text, "'", "''") & "','" & Replace(Label1.Text, "'", "''") & "','" & Replace(ComboBox4.Text, "'", "''") & "','" & Replace(TextBox1.Text, "'", "''") & "','" & CheckBox1.Checked & "','" & FormatDateTime(CDate(DateTimePicker1.Text), DateFormat.LongTime) & "','" & Replace(TextBox5.Text, "'", "''") & "','" & Replace(TextBox6.Text, "'", "''") & "','" & Replace(TextBox7.Text, "'", "''") & "','" & Replace(ComboBox5.Text, "'", "''") & "','" & CheckBox3.Checked & "','" & CheckBox2.Checked & "','" & CheckBox4.Checked & "')")
                    If idioma = "English" Then
                        hist_aud(Label1.Text, ComboBox3.Text, "CONFIGURATION CHANGE", "CREATING A NEW PARTITION", hora_mon & " - " & operador_trn & " - Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    Else
                        hist_aud(Label1.Text, ComboBox3.Text, "CAMBIO CONFIGURACION", "CREACION NUEVA PARTICION", hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    End If
                Catch ex As Exception
                    Throw
                End Try
            End If

            ' The filter is cleared before the helpers run, because item_part and the later
            ' lookups expect the full partition set.
            rst91.Filter = ""

            inactividad()
            auto_test()
            update_dat()
            item_part()
            ComboBox3_SelectedIndexChanged(ComboBox3, Nothing)
            ' Cursor type 2 and lock type 3 are the ADO dynamic cursor and optimistic lock. The
            ' query only checks whether a schedule row exists for this account and partition.
            rst83.Open("select * from horario where cuenta_mst = '" & Replace(Label1.Text, "'", "''") & "' and num_part = '" & Replace(ComboBox3.Text, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rst83.EOF = True Then
                ' A missing schedule row is created with only the key and name columns filled, so
                ' every saved partition ends up with one row in horario.
                dbs.Execute("insert into horario (cuenta_mst,particion,num_part,nom_cuenta) VALUES ('" & Replace(Label1.Text, "'", "''") & "','" & Replace(TextBox4.Text, "'", "''") & "','" & Replace(ComboBox3.Text, "'", "''") & "','" & Replace(TextBox1.Text, "'", "''") & "')")
            End If
            rst83.Close()
        Catch ex As Exception
            ' State > 0 means rst83 is open. It is closed only then, because the error may have
            ' happened before it was opened.
            If rst83.State > 0 Then rst83.Close()
            rst91.Filter = ""
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Stamps today's local date as dd/MM/yyyy in fecha_inact whenever an inactivity value is set.
    ''' </summary>
    Private Sub inactividad()

        ' Val reads the leading number, so "12" and "12 h" both give 12. An empty or non-numeric
        ' entry gives 0 and leaves the date untouched.
        If Val(ComboBox5.Text) > 0 Then
            dbs.Execute("update particiones set fecha_inact = '" & Format(Now.ToUniversalTime.ToLocalTime, "dd/MM/yyyy") & "' where cuenta_mst = '" & Replace(Label1.Text, "'", "''") & "' and num_part = '" & Replace(ComboBox3.Text, "'", "''") & "'")
        End If

    End Sub

    ''' <summary>
    ''' The schedule editor opens only after a partition number and a partition name are present.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ComboBox3.Text = "" Then
            If idioma = "English" Then
                MsgBox("Enter Number of Partition", vbOKOnly)
            Else
                MsgBox("Ingrese el número de Partición", vbOKOnly)
            End If
            Exit Sub

        End If
        If TextBox4.Text = "" Then
            If idioma = "English" Then
                MsgBox("Enter the Name of the Partition", vbOKOnly)
            Else
                MsgBox("Ingrese el Nombre de la Partición", vbOKOnly)
            End If
            Exit Sub
        End If
        frm_horarios.ShowDialog()
    End Sub

    ''' <summary>
    ''' The users editor has the same precondition: it needs both a partition number and a partition
    ''' name.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ComboBox3.Text = "" Then
            If idioma = "English" Then
                MsgBox("Enter Number of Partition", vbOKOnly)
            Else
                MsgBox("Ingrese el número de Partición", vbOKOnly)
            End If
            Exit Sub
        End If
        If TextBox4.Text = "" Then
            If idioma = "English" Then
                MsgBox("Enter the Name of the Partition", vbOKOnly)
            Else
                MsgBox("Ingrese el Nombre de la Partición", vbOKOnly)
            End If
            Exit Sub
        End If
        frm_usr.ShowDialog()

    End Sub

    ''' <summary>
    ''' The zone editor has the same precondition as the schedule and users editors.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If ComboBox3.Text = "" Then
            If idioma = "English" Then
                MsgBox("Enter Number of Partition", vbOKOnly)
            Else
                MsgBox("Ingrese el número de Partición", vbOKOnly)
            End If
            Exit Sub

        End If
        If TextBox4.Text = "" Then
            If idioma = "English" Then
                MsgBox("Enter the Name of the Partition", vbOKOnly)
            Else
                MsgBox("Ingrese el Nombre de la Partición", vbOKOnly)
            End If
            Exit Sub
        End If
        ' The zones are loaded for this account and partition before the modal dialog is shown, so
        ' the editor opens with the current partition's data.
        frm_zonas.cargar_zonas(Label1.Text, ComboBox3.Text)
        frm_zonas.ShowDialog()
    End Sub


End Class
