' Keeps the SMS numbers of one account and links each number to message types. cargar_sms receives
' the account code and name, stores them in Label1 and Label2, and fills ListView1 from
' sms_msj_conf. Button1 inserts a number with the checked radio button as its puerto value (1 to
' 7), and Button2 deletes a number together with its sms_msj_tipo links. Selecting a number in
' ListView1 checks the radio button for its puerto and lists every type from tipos in ListView2,
' with the linked types checked. Checking or unchecking a type writes the link at once, and
' val_check keeps the form's own checks from writing to the database.
Imports System.Data.SqlClient
Imports ADODB

Public Class frm_sms
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Set to 1 by actualiza_lv2 just before it checks an item, so the ItemCheck event that follows
    ''' skips the database. The handler resets it to 0 afterwards.
    ''' </summary>
    Dim val_check As Integer = 0
    ''' <summary>
    ''' The recordsets are form fields that each routine reopens. FormClosed releases all three.
    ''' </summary>
    Dim rst_sms As New ADODB.Recordset
    Dim rst_tipos As New ADODB.Recordset
    Dim rst_tipos_sms As New ADODB.Recordset
    ''' <summary>
    ''' Entry point for this form: clears both lists before loading, so types from an earlier
    ''' account never stay on screen. Label1 then serves as the account key for every later query.
    ''' </summary>
    Friend Sub cargar_sms(ByVal cuenta As String, ByVal nom_cuenta As String)
        Label1.Text = cuenta
        Label2.Text = nom_cuenta
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        actualiza_lv1(cuenta)
    End Sub
    Private Sub actualiza_lv1(ByVal cuenta As String)
        ' A fresh recordset on every refresh, so a reload after an insert or delete sees the
        ' current table.
        rst_sms = New ADODB.Recordset
        ListView1.Items.Clear()
        rst_sms.Open("select * from sms_msj_conf where cuenta = '" & texto_sql(cuenta) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        With rst_sms
            Do Until .EOF
                ' Column 0 holds the row id, which Button2 and ListView1_SelectedIndexChanged read
                ' back as the key. Column 1 holds the number compared in the duplicate check.
                Dim item As ListViewItem = ListView1.Items.Add(.Fields("id").Value.ToString)
                item.SubItems.Add(1).Text = .Fields("num_sms").Value.ToString
                ' The reference column is added only when the field is neither null nor empty, so
                ' those rows show a blank third column.
                If IsDBNull(.Fields("referencia").Value) = False Then
                    If .Fields("referencia").Value.ToString <> "" Then
                        item.SubItems.Add(2).Text = .Fields("referencia").Value.ToString
                    End If
                End If
                item = Nothing
                .MoveNext()
            Loop
            .Close()
        End With

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            ' Validation runs in order: number present, provider chosen, then no duplicate. Each
            ' failed check stops before anything is written.
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Phone Number for Messaging", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                Else
                    MsgBox("Ingrese el Número de Teléfono para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If
            End If
            If RadioButton1.Checked = False And RadioButton2.Checked = False And RadioButton3.Checked = False And RadioButton4.Checked = False And RadioButton5.Checked = False And _
                    RadioButton6.Checked = False And RadioButton7.Checked = False Then
                If idioma = "English" Then
                    MsgBox("Choose Telephony Provider to be Used", MsgBoxStyle.Exclamation, "Error")
                Else
                    MsgBox("Elija el Proveedor de Telefonía que va a usar", MsgBoxStyle.Exclamation, "Error")
                End If
                Exit Sub
            End If
            Dim cont As Integer
            If ListView1.Items.Count > 0 Then
                For cont = 0 To ListView1.Items.Count - 1
                    ' Matches on the exact text in column 1. Entering "5551234" twice is rejected
                    ' unless provider 5 or 6 is selected, and those two skip the duplicate check.
                    If TextBox1.Text = ListView1.Items(cont).SubItems(1).Text Then
                        If RadioButton6.Checked = False And RadioButton5.Checked = False Then
                            If idioma = "English" Then
                                MsgBox("Number already is Entered", MsgBoxStyle.Critical, "Error")
                                Exit Sub
                            Else
                                MsgBox("El Número Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                                Exit Sub
                            End If
                        End If

                    End If
                Next
            End If

            ' Only one branch runs, and the checked radio button's position becomes the puerto
            ' value stored as text. Example: RadioButton3 stores '3'.
            ' ListView1_SelectedIndexChanged maps it back to the same button.
            If RadioButton1.Checked = True Then
                dbs.Execute("Insert into sms_msj_conf(cuenta,num_sms,puerto,referencia)" & _
                            "values('" & texto_sql(Label1.Text) & "','" & texto_sql(TextBox1.Text) & "','1','" & texto_sql(TextBox2.Text) & "')")
            ElseIf RadioButton2.Checked = True Then
                dbs.Execute("Insert into sms_msj_conf(cuenta,num_sms,puerto,referencia)" & _
                            "values('" & texto_sql(Label1.Text) & "','" & texto_sql(TextBox1.Text) & "','2','" & texto_sql(TextBox2.Text) & "')")
            ElseIf RadioButton3.Checked = True Then
                dbs.Execute("Insert into sms_msj_conf(cuenta,num_sms,puerto,referencia)" & _
                            "values('" & texto_sql(Label1.Text) & "','" & texto_sql(TextBox1.Text) & "','3','" & texto_sql(TextBox2.Text) & "')")
            ElseIf RadioButton4.Checked = True Then
                dbs.Execute("Insert into sms_msj_conf(cuenta,num_sms,puerto,referencia)" & _
                            "values('" & texto_sql(Label1.Text) & "','" & texto_sql(TextBox1.Text) & "','4','" & texto_sql(TextBox2.Text) & "')")
            ElseIf RadioButton5.Checked = True Then
                dbs.Execute("Insert into sms_msj_conf(cuenta,num_sms,puerto,referencia)" & _
                            "values('" & texto_sql(Label1.Text) & "','" & texto_sql(TextBox1.Text) & "','5','" & texto_sql(TextBox2.Text) & "')")
            ElseIf RadioButton6.Checked = True Then
                dbs.Execute("Insert into sms_msj_conf(cuenta,num_sms,puerto,referencia)" & _
                            "values('" & texto_sql(Label1.Text) & "','" & texto_sql(TextBox1.Text) & "','6','" & texto_sql(TextBox2.Text) & "')")
            ElseIf RadioButton7.Checked = True Then
                dbs.Execute("Insert into sms_msj_conf(cuenta,num_sms,puerto,referencia)" & _
                            "values('" & texto_sql(Label1.Text) & "','" & texto_sql(TextBox1.Text) & "','7','" & texto_sql(TextBox2.Text) & "')")
            End If
            ' After a successful insert the inputs are cleared and the list is reloaded from the
            ' table, so the new row appears with its database id.
            TextBox1.Text = ""
            TextBox2.Text = ""
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton5.Checked = False
            RadioButton6.Checked = False
            RadioButton7.Checked = False
            actualiza_lv1(Label1.Text)
        Catch ex As Exception
            ' Any error from validation or the insert shows as a plain message and the form stays
            ' open. The inputs keep what was typed, because the reset lines come after the insert.
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Two separate guards give two different messages: an empty list, or a list with nothing
        ' selected.
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' The row to delete comes from FocusedItem and must match id, account and number
                ' all at once.
                dbs.Execute("delete from sms_msj_conf where id = " & ListView1.FocusedItem.Text & " and cuenta = '" & texto_sql(Label1.Text) & "' and num_sms = '" & texto_sql(ListView1.FocusedItem.SubItems(1).Text) & "'")
                ' Removes the type links stored under that id for this account, so no sms_msj_tipo
                ' rows point at the deleted number. ListView2 is then cleared because it showed
                ' that number's types.
                dbs.Execute("delete from sms_msj_tipo where cuenta = '" & texto_sql(Label1.Text) & "' and id_sms = '" & texto_sql(ListView1.FocusedItem.Text) & "'")
                actualiza_lv1(Label1.Text)
                ListView2.Items.Clear()
            Else
                If idioma = "English" Then
                    MsgBox("You Must Choose a Number for Delete", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                Else
                    MsgBox("Debe Elejir un Número para Eliminar", MsgBoxStyle.Critical, "Error")
                    Exit Sub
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
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Digits, control keys such as Backspace, and separators such as space pass through.
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not e.KeyChar = "'"c Then
                e.Handled = True
            ElseIf e.Handled = Not e.KeyChar = """"c Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            ' Any key outside the classes tested above is blocked. Letters therefore never reach
            ' the phone number box.
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Same filter as TextBox1, except letters are also allowed, because the reference is free
        ' text.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not e.KeyChar = "'"c Then
                e.Handled = True
            ElseIf e.Handled = Not e.KeyChar = """"c Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ListView2_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try
            ' ItemCheck fires before the Checked property changes. So Checked still holds the old
            ' state: False means the user is checking the item, and True means unchecking.
            If val_check = 0 Then

                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        If ListView2.Items.Count > 0 Then


                            If Not ListView2.Items(e.Index).Checked Then
                                rst_tipos_sms = New ADODB.Recordset
                                ' Looks for an existing link first, so checking an item whose link
                                ' already exists adds no second row.
                                rst_tipos_sms.Open("select * from sms_msj_tipo where id_sms = '" & texto_sql(ListView1.FocusedItem.Text) & _
                                                   "' and cuenta = '" & texto_sql(Label1.Text) & "' and tipo = '" & texto_sql(ListView2.Items(e.Index).Text) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                If rst_tipos_sms.EOF = True Then
                                    dbs.Execute("insert into sms_msj_tipo(cuenta,id_sms,tipo) values ('" & texto_sql(Label1.Text) & _
                                                "','" & texto_sql(ListView1.FocusedItem.Text) & "','" & texto_sql(ListView2.Items(e.Index).Text) & "')")
                                End If
                                rst_tipos_sms.Close()
                            ElseIf ListView2.Items(e.Index).Checked Then
                                ' Unchecking deletes every link matching this number, account and
                                ' type name.
                                dbs.Execute("delete from sms_msj_tipo where id_sms = '" & texto_sql(ListView1.FocusedItem.Text) & _
                                            "' and cuenta = '" & texto_sql(Label1.Text) & "' and tipo = '" & texto_sql(ListView2.Items(e.Index).Text) & "'")
                            End If


                        End If
                    End If
                End If
            End If
            ' Reset on every event, so a single programmatic check from actualiza_lv2 suppresses
            ' only its own event.
            val_check = 0
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

        ' Runs only when a row is selected. The number's stored puerto sets the radio button, and
        ' then its types load into ListView2.
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                Dim puerto As ADODB.Recordset = New ADODB.Recordset
                puerto.Open("select * from sms_msj_conf where id = " + ListView1.FocusedItem.Text, dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                With puerto
                    If Not .EOF Then
                        ' The value is compared with 1 through 7. Any other value leaves the radio
                        ' buttons as they were.
                        If .Fields("puerto").Value = 1 Then
                            RadioButton1.Checked = True
                        ElseIf .Fields("puerto").Value = 2 Then
                            RadioButton2.Checked = True
                        ElseIf .Fields("puerto").Value = 3 Then
                            RadioButton3.Checked = True
                        ElseIf .Fields("puerto").Value = 4 Then
                            RadioButton4.Checked = True
                        ElseIf .Fields("puerto").Value = 5 Then
                            RadioButton5.Checked = True
                        ElseIf .Fields("puerto").Value = 6 Then
                            RadioButton6.Checked = True
                        ElseIf .Fields("puerto").Value = 7 Then
                            RadioButton7.Checked = True
                        End If
                    End If
                    .Close()
                End With


                puerto = Nothing
                ' CType needs the id text to be numeric, which holds because it comes from the id
                ' column loaded by actualiza_lv1.
                actualiza_lv2(Label1.Text, CType(ListView1.FocusedItem.Text, Long))

            End If
        End If

    End Sub
    Private Sub actualiza_lv2(ByVal cuenta As String, ByVal id_sms As Long)
        'Actualiza listview2 los tipos que ya estan ingresados y marca los que estan
        Try
            rst_tipos_sms = New ADODB.Recordset
            ' Both queries use FocusedItem in ListView1 and the account in Label1, so a row must
            ' be focused when this runs.
            rst_tipos_sms.Open("select * from sms_msj_tipo where id_sms = '" & texto_sql(ListView1.FocusedItem.Text) & _
                                                   "' and cuenta = '" & texto_sql(Label1.Text) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            ListView2.Items.Clear()
            rst_tipos = New ADODB.Recordset
            ' Types are listed in ascending nombre order, so each new item is always the last one
            ' in ListView2.
            rst_tipos.Open("select * from tipos order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            With rst_tipos
                Do Until .EOF
                    Dim item As ListViewItem = ListView2.Items.Add(.Fields("nombre").Value.ToString)
                    item = Nothing
                    With rst_tipos_sms
                        ' Requery rewinds the links recordset for each type, so every type is
                        ' compared against all links. Example: with types A, B, C and one link for
                        ' B, only B's scan finds a match, and only B ends up checked.
                        rst_tipos_sms.Requery(ADODB.ExecuteOptionEnum.adOptionUnspecified)
                        Do Until .EOF
                            If .Fields("tipo").Value.ToString = rst_tipos.Fields("nombre").Value.ToString Then
                                ' Set just before Checked changes, so the ItemCheck handler sees 1
                                ' and does not write the link back to the table.
                                val_check = 1
                                ' Count - 1 is the item added for the current type on this pass of
                                ' the loop.
                                ListView2.Items(ListView2.Items.Count - 1).Checked = True
                            End If
                            rst_tipos_sms.MoveNext()
                        Loop
                    End With
                    rst_tipos.MoveNext()
                Loop
                rst_tipos.Close()
            End With
            rst_tipos_sms.Close()
            ' Cleared at the end in case no ItemCheck event consumed the flag.
            val_check = 0
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Closing the form triggers FormClosed, which releases the recordset fields.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frm_sms_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        rst_sms = Nothing
        rst_tipos = Nothing
        rst_tipos_sms = Nothing
    End Sub

    Private Sub frm_sms_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frm_sms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_sms()
        ' All seven providers start unchecked, so the user must choose one before Button1 will
        ' insert.
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False
        RadioButton7.Checked = False
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Whatever valida_textbox returns replaces the box text on every change, including text
        ' that is pasted rather than typed.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub

    'Duplica las comillas simples para usar el texto dentro de una cadena SQL
    Private Function texto_sql(ByVal valor As String) As String
        ' Example: O'Hara becomes O''Hara, which SQL reads back as O'Hara inside a quoted literal.
        Return Replace(valor, "'", "''")
    End Function
End Class
