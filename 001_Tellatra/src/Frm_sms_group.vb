' Lets the user keep the list of SMS phone numbers for one group and, for each number, which
' entries of the tipos table it is linked to, storing everything through the shared ADODB
' connection dbs. A caller starts with cargar_sms, which puts the group key in Label1 and fills
' ListView1 from sms_msj_group_conf; Label1.Text then scopes every later read, insert and delete.
' Selecting a number restores its provider radio button from the puerto column and fills ListView2
' with all tipos, ticking the ones linked in sms_msj_group_tipo. Ticking or unticking an item
' writes straight to that table, while the val_check flag keeps ticks set during loading from
' being written back.
Imports ADODB


Public Class frm_sms_group
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Set to 1 by actualiza_lv2 just before it ticks an item in code, so the ItemCheck handler
    ''' skips the database write for that tick; the handler puts it back to 0 after each event.
    ''' </summary>
    Dim val_check As Integer = 0
    ''' <summary>
    ''' Each of these recordsets is replaced with a new Recordset before every query, so they hold
    ''' no state between calls; they are only released when the form closes.
    ''' </summary>
    Dim rst_sms As New ADODB.Recordset
    Dim rst_tipos As New ADODB.Recordset
    Dim rst_tipos_sms As New ADODB.Recordset

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil; every string built from user or list text below goes through it.
    ''' </summary>
    Private Function sql_txt(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    ''' <summary>
    ''' Entry point for callers: Label1 keeps the group key that every query on this form filters
    ''' by, so it must run before the buttons or lists are used.
    ''' </summary>
    Friend Sub cargar_sms(ByVal grupo As String, ByVal nom_grupo As String)
        Label1.Text = grupo
        Label2.Text = nom_grupo
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        actualiza_lv1(grupo)


    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from the group's rows, one item per number: column 0 is the row id (later
    ''' used as id_sms), column 1 the phone number, column 2 the reference.
    ''' </summary>
    Private Sub actualiza_lv1(ByVal grupo As String)

        rst_sms = New Recordset
        ListView1.Items.Clear()
        rst_sms.Open("select * from sms_msj_group_conf where grupo = '" & sql_txt(grupo) & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        While (rst_sms.EOF = False)

            Dim itmX As ListViewItem
            itmX = ListView1.Items.Add(rst_sms.Fields.Item("id").Value.ToString)
            itmX.SubItems.Add(1).Text = rst_sms.Fields.Item("num_sms").Value.ToString

            ' The reference column is only added when the value is neither DBNull nor empty, so an
            ' item can have just two columns.
            If IsDBNull(rst_sms.Fields.Item("referencia").Value) = False Then
                If Not rst_sms.Fields.Item("referencia").Value.ToString = "" Then
                    itmX.SubItems.Add(2).Text = rst_sms.Fields.Item("referencia").Value.ToString
                End If

            End If


            itmX = Nothing

            rst_sms.MoveNext()
        End While
        rst_sms.Close()


    End Sub


    ''' <summary>
    ''' Validates the number and provider choice, inserts a new row for the group, then clears the
    ''' inputs and reloads ListView1; any error is shown in a message box.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim i As Integer

            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Phone Number for Messaging", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ingrese el Número de Teléfono para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If

            ' A provider must be chosen; radio buttons 1 to 7 map directly to the puerto values
            ' '1' to '7' written below.
            If RadioButton1.Checked = False And RadioButton2.Checked = False And RadioButton3.Checked = False And RadioButton4.Checked = False And RadioButton5.Checked = False And RadioButton6.Checked = False And RadioButton7.Checked = False Then

                If idioma = "English" Then
                    MsgBox("Choose Telephony Provider to be Used", MsgBoxStyle.Exclamation, "Error")
                Else
                    MsgBox("Elija el Proveedor de Telefonía que va a usar", MsgBoxStyle.Exclamation, "Error")
                End If

                Exit Sub

            End If

            If ListView1.Items.Count > 0 Then

                For i = 0 To ListView1.Items.Count - 1

                    ' A number already in the list is rejected unless provider 5 or 6 is chosen,
                    ' so those two providers let the same number appear more than once in a group.
                    If TextBox1.Text = ListView1.Items(i).SubItems(1).Text Then
                        If RadioButton6.Checked = False And RadioButton5.Checked = False Then
                            If idioma = "English" Then
                                MsgBox("Number already is Entered", MsgBoxStyle.Critical, "Error")
                            Else
                                MsgBox("El Número Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                            End If
                            Exit Sub
                        End If


                    End If

                Next i

            End If

            ' Only the first checked radio button in this chain is used, and its position becomes
            ' the puerto value, e.g. RadioButton3 stores '3'.
            If RadioButton1.Checked = True Then
                dbs.Execute("Insert into sms_msj_group_conf(grupo,num_sms,puerto,referencia)values('" & sql_txt(Label1.Text) & "','" & sql_txt(TextBox1.Text) & "','1','" & sql_txt(TextBox2.Text) & "')")
            ElseIf RadioButton2.Checked = True Then
                dbs.Execute("Insert into sms_msj_group_conf(grupo,num_sms,puerto,referencia)values('" & sql_txt(Label1.Text) & "','" & sql_txt(TextBox1.Text) & "','2','" & sql_txt(TextBox2.Text) & "')")
            ElseIf RadioButton3.Checked = True Then
                dbs.Execute("Insert into sms_msj_group_conf(grupo,num_sms,puerto,referencia)values('" & sql_txt(Label1.Text) & "','" & sql_txt(TextBox1.Text) & "','3','" & sql_txt(TextBox2.Text) & "')")
            ElseIf RadioButton4.Checked = True Then
                dbs.Execute("Insert into sms_msj_group_conf(grupo,num_sms,puerto,referencia)values('" & sql_txt(Label1.Text) & "','" & sql_txt(TextBox1.Text) & "','4','" & sql_txt(TextBox2.Text) & "')")
            ElseIf RadioButton5.Checked = True Then
                dbs.Execute("Insert into sms_msj_group_conf(grupo,num_sms,puerto,referencia)values('" & sql_txt(Label1.Text) & "','" & sql_txt(TextBox1.Text) & "','5','" & sql_txt(TextBox2.Text) & "')")

            ElseIf RadioButton6.Checked = True Then
                dbs.Execute("Insert into sms_msj_group_conf(grupo,num_sms,puerto,referencia)values('" & sql_txt(Label1.Text) & "','" & sql_txt(TextBox1.Text) & "','6','" & sql_txt(TextBox2.Text) & "')")

            ElseIf RadioButton7.Checked = True Then
                dbs.Execute("Insert into sms_msj_group_conf(grupo,num_sms,puerto,referencia)values('" & sql_txt(Label1.Text) & "','" & sql_txt(TextBox1.Text) & "','7','" & sql_txt(TextBox2.Text) & "')")

            End If

            TextBox1.Text = ""
            TextBox2.Text = ""
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton5.Checked = False
            RadioButton6.Checked = False
            RadioButton7.Checked = False
            ' Reloading from the database shows the new row with its generated id.
            actualiza_lv1(Label1.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the focused number and then its tipo links, which are keyed by the same group and
    ''' the row id stored as id_sms; ListView2 is emptied because no number is focused after the
    ''' reload.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' The row is matched on id, group and number together, so nothing is removed if
                ' the list no longer matches the database.
                dbs.Execute("delete from sms_msj_group_conf where id = " & ListView1.FocusedItem().Text & " and grupo = '" & sql_txt(Label1.Text) & "' and num_sms = '" & sql_txt(ListView1.FocusedItem().SubItems(1).Text) & "'")
                dbs.Execute("delete from sms_msj_group_tipo where grupo = '" & sql_txt(Label1.Text) & "' and id_sms = '" & sql_txt(ListView1.FocusedItem().Text) & "'")

                actualiza_lv1(Label1.Text)
                ListView2.Items.Clear()
            Else

                If idioma = "English" Then
                    MsgBox("You Must Choose a Number for Delete", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Debe Elejir un Número para Eliminar", MsgBoxStyle.Critical, "Error")
                End If

            End If
        Else


            If idioma = "English" Then
                MsgBox("There are no Numbers to Eliminate", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("No Existen Números para Eliminar", MsgBoxStyle.Critical, "Error")
            End If


        End If

    End Sub


    ''' <summary>
    ''' Accepts digits, control keys such as backspace and separators such as space. For
    ''' punctuation, e.Handled starts False, so the first test is true only for a single quote and
    ''' the second only for a double quote: both quote marks are blocked and other punctuation
    ''' passes. Everything else is blocked.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not (e.KeyChar = "'"c) Then
                e.Handled = True
            ElseIf e.Handled = Not (e.KeyChar = """"c) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as TextBox1, except letters are also allowed, since the reference is free text.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress

        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not (e.KeyChar = "'"c) Then
                e.Handled = True
            ElseIf e.Handled = Not (e.KeyChar = """"c) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If


    End Sub

    ''' <summary>
    ''' WinForms raises ItemCheck before the state changes, so Checked still holds the old value:
    ''' False means the item is being ticked and True means it is being unticked.
    ''' </summary>
    Private Sub ListView2_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView2.ItemCheck

        Try


            ' Skips the write when the tick comes from actualiza_lv2 loading the list rather than
            ' from the user.
            If val_check = 0 Then

                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        If ListView2.Items.Count > 0 Then

                            ' Being ticked: a link row is inserted only if the same group, number
                            ' id and tipo is not already stored, so repeated ticks never create
                            ' duplicates.
                            If ListView2.Items(e.Index).Checked = False Then

                                rst_tipos_sms = New Recordset
                                rst_tipos_sms.Open("select * from sms_msj_group_tipo where id_sms = '" & sql_txt(ListView1.FocusedItem().Text) & "' and grupo = '" & sql_txt(Label1.Text) & "' and tipo = '" & sql_txt(ListView2.Items(e.Index).Text) & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                                If rst_tipos_sms.EOF = True Then
                                    dbs.Execute("insert into sms_msj_group_tipo(grupo,id_sms,tipo) values ('" & sql_txt(Label1.Text) & "','" & sql_txt(ListView1.FocusedItem().Text) & "','" & sql_txt(ListView2.Items(e.Index).Text) & "')")
                                End If

                                rst_tipos_sms.Close()

                            ElseIf ListView2.Items(e.Index).Checked = True Then

                                dbs.Execute("delete from sms_msj_group_tipo where id_sms = '" & sql_txt(ListView1.FocusedItem().Text) & "' and grupo = '" & sql_txt(Label1.Text) & "' and tipo = '" & sql_txt(ListView2.Items(e.Index).Text) & "'")

                            End If
                        End If
                    End If

                End If

            End If
            ' Reset on each event so only the single tick set while val_check was 1 is skipped.
            val_check = 0
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub


    Private Sub ListView2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' When a number is selected, the radio button matching its stored puerto is checked and its
    ''' tipo ticks are loaded into ListView2.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                Dim recor As New ADODB.Recordset
                recor.Open("select * from sms_msj_group_conf where id = " & ListView1.FocusedItem().Text, dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If recor.EOF = False Then
                    ' A puerto outside 1 to 7 leaves every radio button as it was.
                    If recor.Fields.Item("puerto").Value = 1 Then
                        RadioButton1.Checked = True
                    ElseIf recor.Fields.Item("puerto").Value = 2 Then
                        RadioButton2.Checked = True
                    ElseIf recor.Fields.Item("puerto").Value = 3 Then
                        RadioButton3.Checked = True
                    ElseIf recor.Fields.Item("puerto").Value = 4 Then
                        RadioButton4.Checked = True
                    ElseIf recor.Fields.Item("puerto").Value = 5 Then
                        RadioButton5.Checked = True
                    ElseIf recor.Fields.Item("puerto").Value = 6 Then
                        RadioButton6.Checked = True
                    ElseIf recor.Fields.Item("puerto").Value = 7 Then
                        RadioButton7.Checked = True

                    End If
                End If
                recor.Close()
                recor = Nothing
                actualiza_lv2(Label1.Text, ListView1.FocusedItem().Text)
            End If


        End If


    End Sub

    ''' <summary>
    ''' Lists all tipos by name and ticks each one that has a link row for the focused number in the
    ''' group shown in Label1.
    ''' </summary>
    Private Sub actualiza_lv2(ByVal cuenta As String, ByVal id_sms As Long)
        Try

            rst_tipos_sms = New Recordset
            rst_tipos_sms.Open("select * from sms_msj_group_tipo where id_sms = '" & sql_txt(ListView1.FocusedItem().Text) & "' and grupo = '" & sql_txt(Label1.Text) & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ListView2.Items.Clear()
            rst_tipos = New Recordset()
            rst_tipos.Open("select * from tipos order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            While rst_tipos.EOF = False
                Dim itmX As ListViewItem
                itmX = ListView2.Items.Add(rst_tipos.Fields.Item("nombre").Value.ToString)
                itmX = Nothing
                ' Requery moves the link recordset back to its first row, so every tipo is
                ' compared with all link rows; with 5 tipos and 3 links that is 15 comparisons.
                rst_tipos_sms.Requery()
                While rst_tipos_sms.EOF = False
                    If rst_tipos_sms.Fields.Item("tipo").Value.ToString = rst_tipos.Fields.Item("nombre").Value.ToString Then
                        ' Set before the tick, because setting Checked raises ItemCheck right away
                        ' and that handler must not write this tick back.
                        val_check = 1
                        ListView2.Items(ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_sms.MoveNext()
                End While
                rst_tipos.MoveNext()
            End While

            rst_tipos.Close()
            rst_tipos_sms.Close()
            ' Reset in case the last tick did not raise ItemCheck, so later user clicks are
            ' written.
            val_check = 0
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Drops the references to the shared recordsets when the form closes.
    ''' </summary>
    Private Sub frm_sms_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rst_sms = Nothing
        rst_tipos = Nothing
        rst_tipos_sms = Nothing

    End Sub

    Private Sub frm_sms_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Applies the form's language setup through lengua and starts with no provider chosen, so
    ''' Button1 refuses to insert until the user picks one.
    ''' </summary>
    Private Sub frm_sms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_sms_group()
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False
        RadioButton7.Checked = False

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' The text is replaced with whatever valida_textbox returns for it; TextBox2 is handled
        ' the same way.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub
End Class
