' Windows form for maintaining two database tables: tablas, which holds table numbers and their
' names, and tabla, which holds the codes of each table with description, event type, priority,
' four flags, a procedure text and no_busca_zona. On load it fills the combos. Choosing or leaving
' the table combo looks up the table, prompting to name it or to create it, and then lists its
' codes. Choosing a code fills the detail controls from its row. Button1 updates or inserts that
' row, Button2 or F2 deletes it, and the copy menu brings over codes from another table. Every SQL
' text is built by concatenation, with text values passed through sql_txt.
Imports adodb
Imports ADODB.CursorTypeEnum
Imports ADODB.LockTypeEnum
Public Class frm_tabla

    'Creo Objetos de Conexion
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Form-level recordset over tablas, used by Load and ComboBox1_Leave. item_tabla declares a
    ''' local variable with the same name, so its reads never touch this field.
    ''' </summary>
    Dim rst_tablas As New ADODB.Recordset
    ''' <summary>
    ''' Recordset over tabla shared by item_codigo, Button1_Click, ComboBox1_Leave and
    ''' ComboBox2_SelectedIndexChanged. Each one assigns a new Recordset before opening it. The
    ''' Catch blocks test State greater than zero so they close it only if it is still open.
    ''' </summary>
    Dim rst_tabla As New ADODB.Recordset

    ''' <summary>
    ''' Rebuilds the ComboBox1 list from every tablas row and blanks all detail controls. It empties
    ''' the ComboBox2 list without refilling it, so callers run item_codigo afterwards to reload the
    ''' codes.
    ''' </summary>
    Private Sub item_tabla()
        Try
            Dim lcl_tabla As String
            Dim rst_tablas As New ADODB.Recordset
            ' The typed table number is kept so it can be written back after the item list is
            ' rebuilt.
            lcl_tabla = ComboBox1.Text
            ComboBox1.Items.Clear()
            rst_tablas.Open("select * from tablas", dbs, adOpenDynamic, adLockOptimistic)
            While rst_tablas.EOF = False
                ' VB And evaluates both sides even when the first is False. This stays harmless
                ' because DBNull.Value.ToString returns an empty string, and rows whose tabla is
                ' null or empty are skipped.
                If IsDBNull(rst_tablas.Fields("tabla").Value) = False And rst_tablas.Fields("tabla").Value.ToString <> "" Then
                    'Cargo las Tablas
                    ComboBox1.Items.Add(rst_tablas.Fields("tabla").Value.ToString)
                End If
                rst_tablas.MoveNext()
            End While
            rst_tablas.Close()

            ' Writes the saved text back so the box shows the same table number as before the
            ' rebuild.
            ComboBox1.Text = lcl_tabla
            ComboBox2.Items.Clear()

            ComboBox3.Text = ""
            TextBox2.Text = ""
            TextBox1.Text = ""
            ComboBox4.Text = ""
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
            ' Focus moves to the code combo because a code is the next input the form needs.
            ComboBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Reloads ComboBox2 with the codes stored in tabla for the table number currently in
    ''' ComboBox1, keeping the typed code. It also blanks the detail controls, so values from a
    ''' previously shown code do not stay on screen.
    ''' </summary>
    Private Sub item_codigo()
        Try
            Dim lcl_cod As String
            ' The code is saved before the list is cleared and written back at the end.
            lcl_cod = ComboBox2.Text

            ComboBox2.Items.Clear()


            ' An empty ComboBox1 text still runs the query, with tabla = '', and matches only rows
            ' stored with an empty table number.
            rst_tabla = New ADODB.Recordset
            'Abro Tabla Eventos 
            rst_tabla.Open("select codigo from tabla where tabla = '" & sql_txt(ComboBox1.Text) & "'", dbs, adOpenDynamic, adLockOptimistic)
            While rst_tabla.EOF = False
                If IsDBNull(rst_tabla.Fields("codigo").Value) = False And rst_tabla.Fields("codigo").Value.ToString <> "" Then
                    'Cargo los Codigos de las tablas
                    ComboBox2.Items.Add(rst_tabla.Fields("codigo").Value.ToString)
                End If
                rst_tabla.MoveNext()
            End While
            rst_tabla.Close()

            ' Only the code text is kept. The details stay blank until
            ' ComboBox2_SelectedIndexChanged reads the row again.
            ComboBox2.Text = lcl_cod
            ComboBox3.Text = ""
            TextBox2.Text = ""
            TextBox1.Text = ""
            ComboBox4.Text = ""
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Saves the current code. The checks run in order and the first empty required field shows its
    ''' message and exits. Once all pass, one lookup on table plus code chooses between an update
    ''' and an insert. The form is then refreshed from the stored row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ComboBox1.Text = "" Then
                If Module1.idioma = "English" Then
                    MsgBox("Enter a Table Number")
                Else
                    MsgBox("Ingrese un Nùmero de tabla")
                End If

                Exit Sub

            ElseIf ComboBox2.Text = "" Then
                If Module1.idioma = "English" Then
                    MsgBox("Enter Code")
                Else
                    MsgBox("Ingrese el Código")
                End If

                Exit Sub
            ElseIf TextBox2.Text = "" And CheckBox2.Checked = False And CheckBox3.Checked = False And CheckBox4.Checked = False Then
                If Module1.idioma = "English" Then
                    MsgBox("Enter Description")
                Else
                    MsgBox("Debe Ingresar la Descripción")
                End If

                Exit Sub
            ElseIf ComboBox3.Text = "" Then
                If Module1.idioma = "English" Then
                    MsgBox("Enter Event Type")
                Else
                    MsgBox("Ingrese el Tipo de Evento")
                End If

                Exit Sub
            ElseIf ComboBox4.Text = "" Then
                If Module1.idioma = "English" Then
                    MsgBox("Enter the Priority of Event")
                Else
                    MsgBox("Ingrese la prioridad del Evento")
                End If



                Exit Sub
            End If

            ' The recordset is opened only to test whether the table-and-code pair already exists.
            ' The write itself goes through dbs.Execute.
            rst_tabla = New ADODB.Recordset
            'Busco el Codigo de la Tabla
            rst_tabla.Open("select * from tabla where tabla = '" & sql_txt(ComboBox1.Text) & "' and codigo = '" & sql_txt(ComboBox2.Text) & "'", dbs, adOpenDynamic, adLockOptimistic)

            ' Each Checked value is concatenated as its Boolean text, so the flag columns receive
            ' 'True' or 'False'. ComboBox2_SelectedIndexChanged later assigns those strings
            ' straight back to Checked.
            If rst_tabla.EOF = False Then
                'Existe el Codigo
                dbs.Execute("update tabla set descripcion = '" & sql_txt(TextBox2.Text) & "', tipo = '" & sql_txt(ComboBox3.Text) & "', prioridad = '" & sql_txt(ComboBox4.Text) & "', nin_tra = '" & CheckBox1.Checked & "', autotest = '" & CheckBox2.Checked & "', entrada = '" & CheckBox3.Checked & "', salida = '" & CheckBox4.Checked & "', procedimiento = '" & sql_txt(TextBox1.Text) & "', no_busca_zona = '" & CheckBox5.Checked & "' where codigo = '" & sql_txt(ComboBox2.Text) & "' and tabla = '" & sql_txt(ComboBox1.Text) & "'")
                ' hist_aud receives the same fixed first two arguments in every call in this form.
                ' The message names the table and code, the next argument is built from hora_mon
                ' and operador_trn, and the last from frmmon's Label3 and Label4. Only the wording
                ' changes with idioma.
                If Module1.idioma = "English" Then
                    hist_aud("0000", "001", "CONFIGURATION CHANGE", "MODIFIED CODE OF TABLE " & ComboBox1.Text & " - " & ComboBox2.Text, hora_mon & " - " & operador_trn & " - Automatic Registration System", "" & frmmon.Label3.Text & " - " & frmmon.Label4.Text & "")
                Else
                    hist_aud("0000", "001", "CAMBIO CONFIGURACION", "MODIFICA CODIGO DE TABLA " & ComboBox1.Text & " - " & ComboBox2.Text, hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", "" & frmmon.Label3.Text & " - " & frmmon.Label4.Text & "")
                End If
            Else
                'Creo e Inserto los datos del Codigo
                dbs.Execute("insert into tabla (tabla,codigo,descripcion,tipo,prioridad,nin_tra,autotest,entrada,salida,procedimiento,no_busca_zona) values ('" & sql_txt(ComboBox1.Text) & "','" & sql_txt(ComboBox2.Text) & "','" & sql_txt(TextBox2.Text) & "','" & sql_txt(ComboBox3.Text) & "','" & sql_txt(ComboBox4.Text) & "','" & CheckBox1.Checked & "','" & CheckBox2.Checked & "','" & CheckBox3.Checked & "','" & CheckBox4.Checked & "','" & sql_txt(TextBox1.Text) & "','" & CheckBox5.Checked & "')")
                ' The insert path writes the same eleven columns as the update. Its history call
                ' differs only in the ADD or AGREGA wording.
                If Module1.idioma = "English" Then
                    hist_aud("0000", "001", "CONFIGURATION CHANGE", "ADD CODE TABLE " & ComboBox1.Text & " - " & ComboBox2.Text, hora_mon & " - " & operador_trn & " - Automatic Registration System", "" & frmmon.Label3.Text & " - " & frmmon.Label4.Text & "")
                Else
                    hist_aud("0000", "001", "CAMBIO CONFIGURACION", "AGREGA CODIGO DE TABLA " & ComboBox1.Text & " - " & ComboBox2.Text, hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", "" & frmmon.Label3.Text & " - " & frmmon.Label4.Text & "")
                End If

            End If
            ' The lookup recordset is closed before item_codigo assigns a new one to the same
            ' field.
            rst_tabla.Close()
            ' item_codigo rebuilds the code list and blanks the details. The direct call to
            ' ComboBox2_SelectedIndexChanged that follows then reads the saved row back, so the
            ' form shows what was stored.
            item_codigo()
            ComboBox2_SelectedIndexChanged(ComboBox2, Nothing)
        Catch ex As Exception
            ' Any failure after the recordset was opened lands here. A pending edit on a current
            ' record is cancelled and any filter is cleared before closing, so the next New
            ' Recordset starts from a closed object.
            If rst_tabla.State > 0 Then
                If (rst_tabla.BOF = False And rst_tabla.EOF = False) Then
                    If rst_tabla.EditMode > 0 Then
                        rst_tabla.CancelUpdate()
                    End If
                End If
                rst_tabla.Filter = ""
                rst_tabla.Close()
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    Private Sub frm_tabla_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    ''' <summary>
    ''' F2 runs the same delete as Button2, including its confirmation, and Escape closes the form.
    ''' </summary>
    Private Sub frm_tabla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            Button2_Click(Button2, Nothing)
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Prepares the form. It clears every input, gives each combo a leading empty item, fills the
    ''' priorities and the event types, and lists every table number found in tablas. Codes are not
    ''' loaded here; they come when a table is chosen.
    ''' </summary>
    Private Sub frm_tabla_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call lengua.lgj_frm_tabla()
        Try
            'Limpio las cajas
            TextBox2.Text = ""
            TextBox1.Text = ""
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox4.Items.Clear()
            ' The leading empty entry in each combo lets the user pick a blank value from the
            ' list.
            ComboBox1.Items.Add("")
            ComboBox2.Items.Add("")
            ComboBox3.Items.Add("")
            ComboBox4.Items.Add("")

            ComboBox1.Text = ""
            ComboBox2.Text = ""
            ComboBox3.Text = ""
            ComboBox4.Text = ""
            'Cargo las Prioridades de los Eventos
            For i As Integer = 1 To 9
                ' Priorities are the strings "1" through "9", which is why Button1 stores
                ' prioridad as quoted text.
                ComboBox4.Items.Add(CStr(i))
            Next

            'Actualizo la Tabla Tipo Evento y Cargo los Combos
            rst21.Requery()
            ' Requery is run first so the loop starts from the first record of rst21 and sees
            ' current data. Each non-empty nombre becomes an event type choice in ComboBox3.
            While Not rst21.EOF
                If IsDBNull(rst21.Fields("nombre").Value) = False And rst21.Fields("nombre").Value.ToString <> "" Then
                    'Cargo Combo Tipo Evento
                    ComboBox3.Items.Add(rst21.Fields("nombre").Value.ToString)
                End If

                rst21.MoveNext()
            End While

            ' A new Recordset is assigned before opening, so this load does not depend on the
            ' state left by earlier uses of the field.
            rst_tablas = New ADODB.Recordset
            'Abro Tabla Eventos 
            rst_tablas.Open("select * from tablas", dbs, adOpenDynamic, adLockOptimistic)
            'Cargo los Combos de los valores de las Tablas
            While rst_tablas.EOF = False
                If IsDBNull(rst_tablas.Fields("tabla").Value) = False And rst_tablas.Fields("tabla").Value.ToString <> "" Then
                    'Cargo las tablas del Combo
                    ComboBox1.Items.Add(rst_tablas.Fields("tabla").Value.ToString)
                End If
                rst_tablas.MoveNext()
            End While
            rst_tablas.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Only digits and control characters such as Backspace reach the table-number box. Every other
    ''' key is swallowed by setting Handled.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf (Char.IsControl(e.KeyChar)) Then
            e.Handled = False
        Else

            e.Handled = True

        End If
    End Sub
    ''' <summary>
    ''' Runs when focus leaves the table box. An existing table with no name is offered a name; a
    ''' missing table is offered creation. Afterwards both lists are rebuilt.
    ''' </summary>
    Private Sub ComboBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Leave
        Try
            ' At least two characters are required. For example, "7" is rejected with a message
            ' and nothing is queried, while "07" continues.
            If Len(ComboBox1.Text) < 2 Then
                If Module1.idioma = "English" Then
                    MsgBox("Enter 2 Digits for Table", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Ingrese 2 Dígitos para la Tabla", MsgBoxStyle.Exclamation)
                End If

                Exit Sub
            End If
            rst_tablas = New ADODB.Recordset
            'Busco la Tabla
            rst_tablas.Open("select * from tablas where tabla = '" & sql_txt(ComboBox1.Text) & "'", dbs, adOpenDynamic, adLockOptimistic)
            Dim respuesta As String, nombre As String
            ' The table exists. When it already has a name, Label7 is not touched here, because
            ' ComboBox1_SelectedIndexChanged is where an existing name is shown.
            If rst_tablas.EOF = False Then
                'La Tabla Existe
                If IsDBNull(rst_tablas.Fields("nombre").Value) = True Or rst_tablas.Fields("nombre").Value.ToString = "" Then
                    'No tiene Nombre de Tabla
                    If Module1.idioma = "English" Then
                        nombre = InputBox("Enter a Name for the Table", "Table Name")
                    Else
                        nombre = InputBox("Ingrese un Nombre para la Tabla", "Nombre de la Tabla")
                    End If
                    'Agrego el Nombre de la Tabla
                    If nombre <> "" Then
                        ' The name is written through the open recordset's Update, so only this
                        ' tablas row changes. The code rows in tabla keep their own nombre.
                        rst_tablas.Fields("nombre").Value = nombre
                        rst_tablas.Update()
                        Me.Label7.Text = nombre
                    Else
                        If Module1.idioma = "English" Then
                            Me.Label7.Text = "No Name"
                        Else
                            Me.Label7.Text = "Sin Nombre"
                        End If

                    End If
                End If
                'Carga los Codigos del Tabla Seleccionda
                rst_tabla = New ADODB.Recordset
                'Abro Tabla Eventos 
                rst_tabla.Open("select * from tabla where tabla = '" & sql_txt(ComboBox1.Text) & "'", dbs, adOpenDynamic, adLockOptimistic)
                ' Codes are added without clearing the list first. The item_codigo call at the end
                ' clears it and loads it again.
                While rst_tabla.EOF = False
                    If IsDBNull(rst_tabla.Fields("codigo").Value) = False And rst_tabla.Fields("codigo").Value.ToString <> "" Then
                        'Cargo los Codigos de las tablas
                        ComboBox2.Items.Add(rst_tabla.Fields("codigo").Value.ToString)
                    End If
                    rst_tabla.MoveNext()
                End While
                rst_tabla.Close()
            Else
                ' No tablas row matches the typed number.
                If Module1.idioma = "English" Then
                    respuesta = MsgBox("Table does not Exist want to Create it?", vbYesNo, "Create Tables?")
                Else
                    respuesta = MsgBox("La Tabla no Existe Desea Crearla", vbYesNo, "Crear Tablas?")
                End If

                ' The answer is stored as its number in text. Any answer but Yes leaves the table
                ' uncreated.
                If Val(respuesta) = MsgBoxResult.Yes Then
                    ' The label is blanked first so no previous table's name remains while the new
                    ' one is asked for.
                    Me.Label7.Text = ""
                    'Creo la Tabla
                    If Module1.idioma = "English" Then
                        nombre = InputBox("Enter the Name for the Table", "Table Name")
                    Else
                        nombre = InputBox("Ingrese el Nombre para la Tabla", "Nombre de la Tabla")
                    End If
                    'Agrego el Nombre de la Tabla
                    If nombre = "" Then
                        If Module1.idioma = "English" Then
                            MsgBox("Enter a Name for the Table", vbInformation)
                        Else
                            MsgBox("Debe Ingresar un Nombre para la Tabla", vbInformation)
                        End If
                        ' An empty name cancels the creation. Focus returns to the table box and
                        ' the handler leaves before the lists are refreshed.
                        ComboBox1.Focus()
                        rst_tablas.Close()
                        Exit Sub
                    Else
                        Me.Label7.Text = nombre

                        ' The new table row carries only its number and name. Codes are added
                        ' later one by one through Button1 or in bulk through the copy menu.
                        dbs.Execute("insert into tablas (tabla,nombre) values ('" & sql_txt(ComboBox1.Text) & "','" & sql_txt(nombre) & "')")
                    End If
                End If
            End If
            ' Reached on every path that did not exit early, including when the user declines to
            ' create the table.
            rst_tablas.Close()
            ' item_tabla must run first: it clears the code list and details, and item_codigo then
            ' refills the codes for the number still in ComboBox1.
            item_tabla()
            item_codigo()
        Catch ex As Exception
            MsgBox(ex.Message)

            ' Each shared recordset is closed only if it is still open, because the failure may
            ' have happened before or after either one was opened.
            If rst_tablas.State > 0 Then rst_tablas.Close()
            If rst_tabla.State > 0 Then rst_tabla.Close()
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Letters and digits pass and are turned to upper case. Control and separator characters pass.
    ''' Punctuation passes except the single and double quote. Anything else is blocked.
    ''' </summary>
    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            ' Replacing KeyChar makes the box receive the upper-case letter, so "a" is typed as
            ' "A".
            If Char.IsLower(e.KeyChar) Then e.KeyChar = UCase(e.KeyChar)
        ElseIf (Char.IsControl(e.KeyChar)) Then
            e.Handled = False
        ElseIf (Char.IsSeparator(e.KeyChar)) Then
            e.Handled = False
        ElseIf (Char.IsPunctuation(e.KeyChar)) Then
            ' The tests compare Handled, which is False on entry, with the negated match. For "'",
            ' Not True is False, so False = False holds and the key is blocked. For a double
            ' quote, the first test fails and the second holds the same way. For "-", both tests
            ' compare False with True and fail, so the key passes.
            If e.Handled = (Not (e.KeyChar = "'"c)) Then

                e.Handled = True
            ElseIf e.Handled = (Not (e.KeyChar = """"c)) Then

                e.Handled = True
            Else
                e.Handled = False
            End If

        Else

            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Leaving the code box runs the same lookup as a selection, so a typed code that is not found
    ''' prompts to add it.
    ''' </summary>
    Private Sub ComboBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.Leave
        ComboBox2_SelectedIndexChanged(ComboBox2, Nothing)
    End Sub
    ''' <summary>
    ''' Shows the stored row for the table and code in the two combos. When no row exists, it asks
    ''' whether to start a new code. Nothing happens when the code is empty, and a message is shown
    ''' when the table number is empty.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try
            If ComboBox2.Text <> "" Then

                If ComboBox1.Text = "" Then
                    If Module1.idioma = "English" Then
                        MsgBox("Enter a Table Number")
                    Else
                        MsgBox("Ingrese un nùmero de tabla")
                    End If

                Else

                    ' The procedure box is cleared before the lookup, so a code whose
                    ' procedimiento is null or empty shows an empty box.
                    TextBox1.Text = ""
                    rst_tabla = New ADODB.Recordset
                    rst_tabla.Open("select * from tabla where tabla = '" & sql_txt(ComboBox1.Text) & "' and codigo = '" & sql_txt(ComboBox2.Text) & "'", dbs, adOpenDynamic, adLockOptimistic)
                    ' A matching row exists. The nullable text fields are read with DBNull checks,
                    ' and the remaining fields are assigned directly.
                    If rst_tabla.EOF = False Then
                        TextBox2.Text = ""
                        If IsDBNull(rst_tabla.Fields("descripcion").Value) = False Then
                            'La Tabla Existe
                            If rst_tabla.Fields("descripcion").Value.ToString <> "" Then
                                TextBox2.Text = rst_tabla.Fields("descripcion").Value.ToString
                            End If
                        End If
                        If IsDBNull(rst_tabla.Fields("procedimiento").Value) = False Then

                            If rst_tabla.Fields("procedimiento").Value.ToString <> "" Then
                                TextBox1.Text = rst_tabla.Fields("procedimiento").Value.ToString
                            End If

                        End If
                        ' no_busca_zona falls back to unchecked when it is null or empty, so rows
                        ' written without that column still load.
                        If IsDBNull(rst_tabla.Fields("no_busca_zona").Value) = False Then

                            If rst_tabla.Fields("no_busca_zona").Value.ToString <> "" Then
                                ' The stored 'True' or 'False' text is converted implicitly to
                                ' Boolean on assignment to Checked.
                                Me.CheckBox5.Checked = rst_tabla.Fields("no_busca_zona").Value
                            Else
                                Me.CheckBox5.Checked = False
                            End If

                        Else
                            Me.CheckBox5.Checked = False
                        End If
                        ' These six fields are assigned with no DBNull check. A null in any of
                        ' them raises an exception, which the Catch reports, and the remaining
                        ' controls are left as they were.
                        ComboBox3.Text = rst_tabla.Fields("tipo").Value
                        ComboBox4.Text = rst_tabla.Fields("prioridad").Value
                        ' Setting Checked in code raises the CheckedChanged handlers, so the
                        ' enabled state of the boxes follows the loaded flags in the order they
                        ' are assigned here.
                        CheckBox1.Checked = rst_tabla.Fields("nin_tra").Value
                        CheckBox2.Checked = rst_tabla.Fields("autotest").Value
                        CheckBox3.Checked = rst_tabla.Fields("entrada").Value
                        CheckBox4.Checked = rst_tabla.Fields("salida").Value

                    Else
                        ' No row exists for this pair.
                        Dim respuesta As String
                        If Module1.idioma = "English" Then
                            respuesta = MsgBox("The Code does not Exist you want to Add?", vbYesNo, "Create Tables?")
                        Else
                            respuesta = MsgBox("El Código no Existe Desea Agregarlo", vbYesNo, "Crear Tablas?")
                        End If
                        ' The answer's number, stored as text, is converted implicitly for the
                        ' comparison. Yes blanks the details to start a new entry. No leaves the
                        ' previous description, type, priority and flags on screen, while the
                        ' procedure box is already empty.
                        If respuesta = MsgBoxResult.Yes Then
                            TextBox2.Text = ""
                            ComboBox3.Text = ""
                            ComboBox4.Text = ""
                            TextBox1.Text = ""
                            CheckBox1.Checked = False
                            CheckBox2.Checked = False
                            CheckBox3.Checked = False
                            CheckBox4.Checked = False
                            CheckBox5.Checked = False

                        End If


                    End If
                    rst_tabla.Close()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the current code of the current table after confirmation. It then rebuilds the code
    ''' list with item_codigo.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' Only the code is checked. The table number is used as it stands, empty included.
            If ComboBox2.Text = "" Then
                If Module1.idioma = "English" Then
                    MsgBox("Enter the Code to Delete")
                Else
                    MsgBox("ingrese el Código a Eliminar")
                End If

                Exit Sub
            End If
            Dim respuesta As String
            If Module1.idioma = "English" Then
                respuesta = MsgBox("Want to Delete the Code", vbYesNo, "Code Delete")
            Else
                respuesta = MsgBox("Desea Eliminar el Código", vbYesNo, "Borrar Código")
            End If

            If respuesta = MsgBoxResult.Yes Then
                ' The delete matches both columns, so the same code under another table number is
                ' kept.
                dbs.Execute("delete from tabla where codigo = '" & sql_txt(ComboBox2.Text) & "' and tabla = '" & sql_txt(ComboBox1.Text) & "'")
                If Module1.idioma = "English" Then
                    hist_aud("0000", "001", "CONFIGURATION CHANGE", "REMOVES CODE TABLE " & ComboBox1.Text & " - " & ComboBox2.Text, hora_mon & " - " & operador_trn & " - Automatic Registration System", "" & frmmon.Label3.Text & " - " & frmmon.Label4.Text & "")
                Else
                    hist_aud("0000", "001", "CAMBIO CONFIGURACION", "ELIMINA CODIGO DE TABLA " & ComboBox1.Text & " - " & ComboBox2.Text, hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", "" & frmmon.Label3.Text & " - " & frmmon.Label4.Text & "")
                End If

                ' Runs only after a confirmed delete. It reloads the remaining codes and blanks
                ' the details.
                item_codigo()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click

        Me.Close()

    End Sub
    ''' <summary>
    ''' Applies the same key filter as ComboBox2_KeyPress to the description: letters are made upper
    ''' case, and the single and double quote are blocked.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            If Char.IsLower(e.KeyChar) Then e.KeyChar = UCase(e.KeyChar)
        ElseIf (Char.IsControl(e.KeyChar)) Then
            e.Handled = False
        ElseIf (Char.IsSeparator(e.KeyChar)) Then
            e.Handled = False
        ElseIf (Char.IsPunctuation(e.KeyChar)) Then
            If e.Handled = (Not (e.KeyChar = "'"c)) Then

                e.Handled = True
            ElseIf e.Handled = (Not (e.KeyChar = """"c)) Then

                e.Handled = True
            Else
                e.Handled = False
            End If

        Else

            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Typing a description while a table is chosen but no code is given shows a message, erases
    ''' the description and procedure, and moves focus to the code box. With no table chosen,
    ''' nothing is checked.
    ''' </summary>
    Private Sub TextBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp
        If ComboBox2.Text = "" And Not ComboBox1.Text = "" Then
            If Module1.idioma = "English" Then
                MsgBox(" Choose a Code", MsgBoxStyle.Information)
            Else
                MsgBox(" Elija un Código", MsgBoxStyle.Information)
            End If
            TextBox2.Text = ""
            TextBox1.Text = ""
            ComboBox2.Focus()
        End If
    End Sub
    Private Sub ComboBox1_RightToLeftChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.RightToLeftChanged

    End Sub
    ''' <summary>
    ''' Looks up the chosen table in tablas. If it has a name, the name goes to Label7. If it has
    ''' none, the user is asked for one.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            Dim nombre, respuesta As String
            Dim rst24 As New ADODB.Recordset


            ' When the number is not in tablas, nothing happens here. Creation is handled in
            ' ComboBox1_Leave.
            rst24.Open("select * from tablas where tabla = '" & sql_txt(ComboBox1.Text) & "'", dbs, adOpenDynamic, adLockOptimistic)
            If rst24.EOF = False Then
                If IsDBNull(rst24.Fields("nombre").Value) = False And rst24.Fields("nombre").Value.ToString <> "" Then
                    Me.Label7.Text = rst24.Fields("nombre").Value.ToString
                Else
                    If Module1.idioma = "English" Then
                        respuesta = MsgBox("Want to Enter Name?", vbYesNo, "Table Name")
                    Else
                        respuesta = MsgBox("Desea Ingresar Nombre", vbYesNo, "Nombre de Tabla")
                    End If
                    If respuesta = MsgBoxResult.Yes Then
                        If Module1.idioma = "English" Then
                            nombre = InputBox("Table Name", "Table Name")
                        Else
                            nombre = InputBox("Nombre de la Tabla", "Nombre de la Tabla")
                        End If
                    End If

                    ' The name is stored in tablas and is also copied into the nombre column of
                    ' every code row of that table. No, or an empty name, shows the no-name text.
                    If nombre <> "" Then
                        rst24.Fields("nombre").Value = nombre
                        rst24.Update()
                        dbs.Execute("update tabla set nombre = '" & sql_txt(nombre) & "' where tabla = '" & sql_txt(ComboBox1.Text) & "'")
                        Me.Label7.Text = nombre
                    Else
                        If Module1.idioma = "English" Then
                            Me.Label7.Text = "No Name"
                        Else
                            Me.Label7.Text = "Sin Nombre"
                        End If
                    End If
                End If
            End If
            rst24.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Copies into the table in ComboBox1 every code of a source table given by the user. Codes the
    ''' target already has are skipped. Each inserted row takes its values from the source row as
    ''' text. The name in Label7 is also written unless the label shows the no-name text.
    ''' </summary>
    Private Sub CopiarTablaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiarTablaToolStripMenuItem.Click
        Try
            If ComboBox1.Text <> "" Then
                'Abro el Masive de Nombre Tabla y Tabla de Eventos
                Dim rst_tabla_e As ADODB.Recordset
                Dim rst_tabla_n As ADODB.Recordset
                ' Each of the four insert branches below has its own no_busca_zona value, and each
                ' starts it at "False".
                Dim zona1 As String, zona2 As String, zona3 As String, zona4 As String


                Dim tabla As String
                If Module1.idioma = "English" Then
                    tabla = InputBox("Enter Table for Copy", "Copy Table")
                Else
                    tabla = InputBox("Ingrese la Tabla para Copiar", "Copiar Tabla")
                End If

                ' rst19 is requeried and filtered on its tabla column. A non-empty result counts
                ' as proof that the source table exists.
                rst19.Requery()
                rst19.Filter = "tabla = '" & sql_txt(tabla) & "'"
                If rst19.EOF = False Then
                    'Abro Tabla Eventos 
                    rst_tabla_e = New ADODB.Recordset
                    ' Every source row is visited. For example, if the source has codes A and B
                    ' and the target already has B, only A is inserted. Copying a table onto
                    ' itself inserts nothing.
                    rst_tabla_e.Open("select * from tabla where tabla = '" & sql_txt(tabla) & "'", dbs, adOpenDynamic, adLockOptimistic)
                    'Copio los datos de una tabla en la otra
                    While rst_tabla_e.EOF = False

                        rst_tabla_n = New ADODB.Recordset

                        ' Four branches pick the column list: whether the source procedimiento is
                        ' null, and whether Label7 shows the no-name text. Null fields are written
                        ' as '' because DBNull.ToString is empty.
                        If IsDBNull(rst_tabla_e.Fields("procedimiento").Value) = True Then
                            'Sino tiene Nombre de la Tabla
                            If Me.Label7.Text = "Sin Nombre" Or Me.Label7.Text = "No Name" Then
                                ' This lookup decides, per code, whether the target already has
                                ' it. A row is inserted only when the lookup is empty.
                                rst_tabla_n.Open("Select * from tabla where codigo = '" & sql_txt(rst_tabla_e.Fields("codigo").Value.ToString) & "' and tabla = '" & sql_txt(ComboBox1.Text) & "'", dbs, adOpenDynamic, adLockOptimistic)
                                If rst_tabla_n.EOF = True Then
                                    zona1 = "False"
                                    ' A null or empty source no_busca_zona is stored as 'False'.
                                    ' Any other value is copied as its text.
                                    If IsDBNull(rst_tabla_e.Fields("no_busca_zona").Value) = False AndAlso rst_tabla_e.Fields("no_busca_zona").Value.ToString <> "" Then
                                        zona1 = rst_tabla_e.Fields("no_busca_zona").Value.ToString
                                    End If
                                    dbs.Execute("insert into tabla (tabla,codigo,descripcion,prioridad,tipo,autotest,entrada,salida,nin_tra,no_busca_zona) values ('" & sql_txt(ComboBox1.Text) & "','" & sql_txt(rst_tabla_e.Fields("codigo").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("descripcion").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("prioridad").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("tipo").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("autotest").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("entrada").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("salida").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("nin_tra").Value.ToString) & "','" & sql_txt(zona1) & "')")
                                End If
                            ElseIf Me.Label7.Text <> "Sin Nombre" Or Me.Label7.Text <> "" Or Me.Label7.Text <> "No Name" Then 'Copia con el Nombre de la tabla
                                rst_tabla_n.Open("Select * from tabla where codigo = '" & sql_txt(rst_tabla_e.Fields("codigo").Value.ToString) & "' and tabla = '" & sql_txt(ComboBox1.Text) & "'", dbs, adOpenDynamic, adLockOptimistic)
                                If rst_tabla_n.EOF = True Then
                                    zona2 = "False"
                                    If IsDBNull(rst_tabla_e.Fields("no_busca_zona").Value) = False AndAlso rst_tabla_e.Fields("no_busca_zona").Value.ToString <> "" Then
                                        zona2 = rst_tabla_e.Fields("no_busca_zona").Value.ToString
                                    End If
                                    ' This insert adds the nombre column, filled from Label7, so
                                    ' copied codes carry the target table's name.
                                    dbs.Execute("insert into tabla (tabla,codigo,descripcion,prioridad,tipo,autotest,entrada,salida,nin_tra,nombre,no_busca_zona) values ('" & sql_txt(ComboBox1.Text) & "','" & sql_txt(rst_tabla_e.Fields("codigo").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("descripcion").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("prioridad").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("tipo").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("autotest").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("entrada").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("salida").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("nin_tra").Value.ToString) & "','" & sql_txt(Me.Label7.Text) & "','" & sql_txt(zona2) & "')")
                                End If

                            End If

                        ElseIf IsDBNull(rst_tabla_e.Fields("procedimiento").Value) = False Then

                            If Me.Label7.Text = "Sin Nombre" Or Me.Label7.Text = "No Name" Then
                                rst_tabla_n.Open("Select * from tabla where codigo = '" & sql_txt(rst_tabla_e.Fields("codigo").Value.ToString) & "' and tabla = '" & sql_txt(ComboBox1.Text) & "'", dbs, adOpenDynamic, adLockOptimistic)
                                If rst_tabla_n.EOF = True Then
                                    zona3 = "False"
                                    If IsDBNull(rst_tabla_e.Fields("no_busca_zona").Value) = False AndAlso rst_tabla_e.Fields("no_busca_zona").Value.ToString <> "" Then
                                        zona3 = rst_tabla_e.Fields("no_busca_zona").Value.ToString
                                    End If
                                    ' This insert, used when procedimiento is present but the
                                    ' label shows no name, adds procedimiento and leaves nombre
                                    ' out.
                                    dbs.Execute("insert into tabla (tabla,codigo,descripcion,prioridad,tipo,autotest,entrada,salida,nin_tra,procedimiento,no_busca_zona) values ('" & sql_txt(ComboBox1.Text) & "','" & sql_txt(rst_tabla_e.Fields("codigo").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("descripcion").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("prioridad").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("tipo").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("autotest").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("entrada").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("salida").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("nin_tra").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("procedimiento").Value.ToString) & "','" & sql_txt(zona3) & "')")
                                End If
                            ElseIf Me.Label7.Text <> "Sin Nombre" Or Me.Label7.Text <> "" Or Me.Label7.Text <> "No Name" Then 'Copia con el Nombre de la tabla
                                rst_tabla_n.Open("Select * from tabla where codigo = '" & sql_txt(rst_tabla_e.Fields("codigo").Value.ToString) & "' and tabla = '" & sql_txt(ComboBox1.Text) & "'", dbs, adOpenDynamic, adLockOptimistic)
                                If rst_tabla_n.EOF = True Then
                                    zona4 = "False"
                                    If IsDBNull(rst_tabla_e.Fields("no_busca_zona").Value) = False AndAlso rst_tabla_e.Fields("no_busca_zona").Value.ToString <> "" Then
                                        zona4 = rst_tabla_e.Fields("no_busca_zona").Value.ToString
                                    End If
                                    dbs.Execute("insert into tabla (tabla,codigo,descripcion,prioridad,tipo,autotest,entrada,salida,nin_tra,nombre,procedimiento,no_busca_zona) values ('" & sql_txt(ComboBox1.Text) & "','" & sql_txt(rst_tabla_e.Fields("codigo").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("descripcion").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("prioridad").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("tipo").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("autotest").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("entrada").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("salida").Value.ToString) & "','" & sql_txt(rst_tabla_e.Fields("nin_tra").Value.ToString) & "','" & sql_txt(Me.Label7.Text) & "','" & sql_txt(rst_tabla_e.Fields("procedimiento").Value.ToString) & "','" & sql_txt(zona4) & "')")
                                End If

                            End If
                        End If
                        ' The per-row lookup is closed and released before moving on, and a new
                        ' Recordset is assigned on the next pass.
                        rst_tabla_n.Close()
                        rst_tabla_n = Nothing
                        rst_tabla_e.MoveNext()
                    End While
                    rst_tabla_e.Close()
                    rst_tabla_e = Nothing
                    ' The filter is cleared only on this path, after every source row has been
                    ' handled. item_codigo then shows the target's code list.
                    rst19.Filter = ""
                    item_codigo()
                    If Module1.idioma = "English" Then
                        MsgBox("Table Copied")
                    Else
                        MsgBox("Tabla Copiada")
                    End If

                Else
                    If Module1.idioma = "English" Then
                        MsgBox("There is no Table Entered", MsgBoxStyle.Critical)
                    Else
                        MsgBox(" No Existe La Tabla Ingresada", MsgBoxStyle.Critical)
                    End If


                End If

            Else
                If Module1.idioma = "English" Then
                    MsgBox("You Must Add the New Table Before Copy", MsgBoxStyle.Critical)
                Else
                    MsgBox("Debe agregar la Nueva Tabla Antes de Copiar", MsgBoxStyle.Critical)
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()

        End Try
    End Sub
    ''' <summary>
    ''' Ticking CheckBox1 disables CheckBox2 and CheckBox5. Unticking it enables all five boxes,
    ''' including any that another ticked box had disabled; for example, ticking 1 and 3 and then
    ''' unticking 1 re-enables 4.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            CheckBox2.Enabled = False
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox1.Enabled = True
            CheckBox5.Enabled = False
        Else
            CheckBox1.Enabled = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
        End If
    End Sub
    Private Sub CheckBox2_CursorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CursorChanged
    End Sub
    ''' <summary>
    ''' Ticking CheckBox3 disables CheckBox2, CheckBox4 and CheckBox5. Unticking it enables all
    ''' five.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            CheckBox1.Enabled = True
            CheckBox2.Enabled = False
            CheckBox3.Enabled = True
            CheckBox4.Enabled = False
            CheckBox5.Enabled = False
        Else
            CheckBox1.Enabled = True
            CheckBox2.Enabled = True
            CheckBox4.Enabled = True
            CheckBox3.Enabled = True
            CheckBox5.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Ticking CheckBox4 disables CheckBox2, CheckBox3 and CheckBox5. Unticking it enables all
    ''' five.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            CheckBox1.Enabled = True
            CheckBox2.Enabled = False
            CheckBox3.Enabled = False
            CheckBox4.Enabled = True
            CheckBox5.Enabled = False
        Else
            CheckBox1.Enabled = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Ticking CheckBox2 disables the other four boxes. Unticking it enables all five.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox2.Enabled = True
            CheckBox1.Enabled = False
            CheckBox3.Enabled = False
            CheckBox4.Enabled = False
            CheckBox5.Enabled = False
        Else
            CheckBox2.Enabled = True
            CheckBox1.Enabled = True
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
        End If
    End Sub
    Private Sub CheckBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Leave

    End Sub
    ''' <summary>
    ''' Each change to the procedure text, including those made in code, is replaced by what
    ''' Module1.valida_textbox returns for it. The description and code handlers below do the same.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Me.TextBox1.Text = Module1.valida_textbox(Me.TextBox1.Text)
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Me.TextBox2.Text = Module1.valida_textbox(Me.TextBox2.Text)
    End Sub
    Private Sub ComboBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.TextChanged
        Me.ComboBox2.Text = Module1.valida_textbox(Me.ComboBox2.Text)
    End Sub

    ''' <summary>
    ''' Ticking CheckBox5 disables the other four boxes. Unticking it enables all five.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            CheckBox2.Enabled = False
            CheckBox1.Enabled = False
            CheckBox3.Enabled = False
            CheckBox4.Enabled = False
            CheckBox5.Enabled = True
        Else
            CheckBox2.Enabled = True
            CheckBox1.Enabled = True
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
        End If
    End Sub

    'Duplica las comillas simples de un valor de texto para SQL
    Private Function sql_txt(ByVal valor As String) As String
        ' Every single quote is doubled so the value can sit inside a quoted SQL literal. For
        ' example, a'b becomes a''b, and an empty string stays empty.
        Return Replace(valor, "'", "''")
    End Function
End Class
