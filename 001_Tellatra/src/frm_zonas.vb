''' <summary>
''' Manages the zone rows of one account partition in the zonas table, using the shared recordset
''' rst67 and the shared connection dbs. The caller must pass the account and partition to
''' cargar_zonas before the form loads, because Load and every query filter on them. Load sets
''' permission on the disabled checkbox, then item_zonas fills the zone list. Choosing or leaving a
''' zone loads its row into the editors, and saving (the button or F2) updates or inserts it. Delete
''' removes the zone, and the menu copies all zones from another partition. Save and delete each
''' write an audit entry through hist_aud.
''' </summary>
Public Class frm_zonas
    Dim lengua As New lenguaje
    ''' <summary>
    ''' The account and partition keys used by every query on this form; they hold whatever
    ''' cargar_zonas last stored, so it must run before Load.
    ''' </summary>
    Dim cuenta_zn As String
    Dim num_part_zn As String

    ''' <summary>
    ''' Only stores the keys and queries nothing; the list is filled later by Load through
    ''' item_zonas.
    ''' </summary>
    Friend Sub cargar_zonas(ByVal cuenta_zn1 As String, ByVal num_part_zn1 As String)
        cuenta_zn = cuenta_zn1
        num_part_zn = num_part_zn1
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value stays inside its SQL literal: "O'NEIL" becomes
    ''' "O''NEIL". Every text value in this form's SQL goes through it, except the checkbox value,
    ''' which is always "True" or "False".
    ''' </summary>
    Private Function texto_sql(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds the zone list for the current account and partition and clears the description. It
    ''' opens and closes rst67 itself, so callers must have closed rst67 first.
    ''' </summary>
    Private Sub item_zonas()
        Try
            ' The typed zone is kept here and put back after the reload, so a zone that was just
            ' saved or deleted stays in the box.
            Dim zon As String = ComboBox1.Text
            ComboBox1.Items.Clear()
            TextBox1.Text = ""
            ' 2 and 3 are the ADODB dynamic cursor and optimistic lock values; only rows matching
            ' both keys are listed.
            rst67.Open("select zona,num_part from zonas where cuenta_mst = '" & texto_sql(cuenta_zn) & "' and num_part = '" & texto_sql(num_part_zn) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            While rst67.EOF = False
                ' Null or empty zone values are skipped, so they never appear as blank entries in
                ' the list.
                If Not IsDBNull(rst67.Fields("zona").Value) And rst67.Fields("zona").Value.ToString <> "" Then
                    ComboBox1.Items.Add(rst67.Fields("zona").Value.ToString)
                End If
                rst67.MoveNext()
            End While
            rst67.Close()
            ComboBox1.Text = zon
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Cuts the text back to 4 characters when this event is raised and moves the caret to the end;
    ''' for example, "12345" becomes "1234".
    ''' </summary>
    Private Sub ComboBox1_ChangeUICues(sender As Object, e As System.Windows.Forms.UICuesEventArgs) Handles ComboBox1.ChangeUICues
        If Len(ComboBox1.Text) > 4 Then
            Dim num As String = Microsoft.VisualBasic.Left(ComboBox1.Text, 4)
            ComboBox1.Text = num
            ComboBox1.SelectionStart = Len(num)
        End If
    End Sub

    ''' <summary>
    ''' Lets through only digits and control keys such as Backspace, so typed zones are numeric;
    ''' text that is pasted does not pass through KeyPress.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Blocks leaving with fewer than 3 characters, empty included, by showing a warning and taking
    ''' focus back; otherwise it loads the typed zone's row even if it was typed rather than picked.
    ''' </summary>
    Private Sub ComboBox1_Leave(sender As Object, e As System.EventArgs) Handles ComboBox1.Leave
        If Len(ComboBox1.Text) < 3 Then
            If idioma = "English" Then
                MsgBox("Enter Minimum 3 Digits for Users", MsgBoxStyle.Exclamation)
            Else
                MsgBox("Ingrese 3 Dígitos mínimo para los Usuarios", MsgBoxStyle.Exclamation)
            End If
            ComboBox1.Focus()
            Exit Sub
        End If
        ' Passes Nothing as the event args, which the handler never reads.
        ComboBox1_SelectedIndexChanged(ComboBox1, Nothing)
    End Sub

    ''' <summary>
    ''' Loads the row for the account, partition and zone in the box into the editors. On a miss
    ''' only the description is cleared, and the checkbox and URL fields are left as they were.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            rst67.Open("select * from zonas where cuenta_mst = '" & texto_sql(cuenta_zn) & "' and num_part = '" & texto_sql(num_part_zn) & "' and zona = '" & texto_sql(ComboBox1.Text) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rst67.EOF = False Then
                TextBox1.Text = rst67.Fields("descripcion").Value.ToString
                If Not IsDBNull(rst67.Fields("inactiva").Value) Then
                    If rst67.Fields("inactiva").Value.ToString <> "" Then
                        ' The stored text "True" or "False" is converted to Boolean; text that
                        ' cannot convert raises an error, which the Catch shows.
                        CheckBox1.Checked = rst67.Fields("inactiva").Value.ToString
                    Else
                        CheckBox1.Checked = "False"
                    End If
                Else
                    CheckBox1.Checked = "False"
                End If
                ' Each of the three URL fields becomes "" when it is null or empty, so the boxes
                ' never keep text from the previous zone when a matched row has nothing.
                If Not IsDBNull(rst67.Fields("url_cam").Value) Then
                    If rst67.Fields("url_cam").Value.ToString <> "" Then
                        TextBox2.Text = rst67.Fields("url_cam").Value.ToString
                    Else
                        TextBox2.Text = ""
                    End If
                Else
                    TextBox2.Text = ""
                End If
                If Not IsDBNull(rst67.Fields("url_user").Value) Then
                    If rst67.Fields("url_user").Value.ToString <> "" Then
                        TextBox4.Text = rst67.Fields("url_user").Value.ToString
                    Else
                        TextBox4.Text = ""
                    End If
                Else
                    TextBox4.Text = ""
                End If
                If Not IsDBNull(rst67.Fields("url_pass").Value) Then
                    If rst67.Fields("url_pass").Value.ToString <> "" Then
                        TextBox3.Text = rst67.Fields("url_pass").Value.ToString
                    Else
                        TextBox3.Text = ""
                    End If
                Else
                    TextBox3.Text = ""
                End If
            Else
                TextBox1.Text = ""
            End If
            rst67.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Letters, digits, control keys and separators pass, and lowercase letters are made uppercase.
    ''' Symbols such as '+' or '=' fall to the last branch and are blocked.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            If Char.IsLower(e.KeyChar) Then
                e.KeyChar = UCase(e.KeyChar)
            End If
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' e.Handled starts as False. For Chr(39) the first test is False = False and blocks
            ' it. For other punctuation, the second test blocks Chr(34), and any other
            ' punctuation, such as '.', '/' or ':', is allowed.
            If (e.Handled) = (e.KeyChar <> Chr(39)) Then
                e.Handled = True
            ElseIf (e.Handled) = (e.KeyChar <> (Chr(34))) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Applies the same filter and uppercasing as TextBox1 to the URL box, so letters in a URL are
    ''' stored in uppercase.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            If Char.IsLower(e.KeyChar) Then
                e.KeyChar = UCase(e.KeyChar)
            End If
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If (e.Handled) = (e.KeyChar <> Chr(39)) Then
                e.Handled = True
            ElseIf (e.Handled) = (e.KeyChar <> (Chr(34))) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' Deletes the typed zone after a Yes/No prompt and writes a delete entry to the audit history.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim resp As String
            If ComboBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Zone to Delete")
                Else
                    MsgBox("ingrese la Zona a Eliminar")
                End If
            Else
                If idioma = "English" Then
                    resp = MsgBox("Want to Delete the Zone", MsgBoxStyle.YesNo, "Delete Zone")
                Else
                    resp = MsgBox("Desea Eliminar la Zona", MsgBoxStyle.YesNo, "Borrar Zona")
                End If
                ' resp holds the MsgBox result as a String; it is converted back to a number for
                ' this comparison with vbYes.
                If resp = vbYes Then
                    dbs.Execute("delete from zonas where cuenta_mst = '" & texto_sql(cuenta_zn) & "' and zona = '" & texto_sql(ComboBox1.Text) & "' and num_part = '" & texto_sql(num_part_zn) & "'")
                    If idioma = "English" Then
                        hist_aud(cuenta_zn, num_part_zn, "CONFIGURATION CHANGE", "DELETE ZONE " & ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    Else
                        hist_aud(cuenta_zn, num_part_zn, "CAMBIO CONFIGURACION", "ELIMINA ZONA " & ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    End If
                End If
                ' Runs after either answer, so the list is reloaded and the description is cleared
                ' even when the user answers No.
                item_zonas()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' KeyPreview is set on the form, so F2 saves and Escape closes even while a child control has
    ''' focus.
    ''' </summary>
    Private Sub frm_zonas_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Then
            Button1_Click(Button1, Nothing)
        End If
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Saves the zone in the box. It updates the zone if a row already exists for the three keys,
    ''' and inserts one otherwise. Both zone and description are required.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ComboBox1.Text = "" Or TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Complete the Required Information to Create the Zone")
                Else
                    MsgBox("Complete los Datos Requeridos para Crear la Zona")
                End If
            Else
                rst67.Open("select * from zonas where cuenta_mst = '" & texto_sql(cuenta_zn) & "' and num_part = '" & texto_sql(num_part_zn) & "' and zona = '" & texto_sql(ComboBox1.Text) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rst67.EOF = False Then
                    ' inactiva is written as the text "True" or "False", which the loader turns
                    ' back into the checkbox state.
                    dbs.Execute("update zonas set descripcion = '" & texto_sql(TextBox1.Text) & "', inactiva = '" & CheckBox1.Checked.ToString & "', url_cam = '" & texto_sql(TextBox2.Text) & "',url_user = '" & texto_sql(TextBox4.Text) & "', url_pass = '" & texto_sql(TextBox3.Text) & "' where cuenta_mst = '" & texto_sql(cuenta_zn) & "' and num_part = '" & texto_sql(num_part_zn) & "' and zona = '" & texto_sql(ComboBox1.Text) & "'")
                    If idioma = "English" Then
                        hist_aud(cuenta_zn, num_part_zn, "CONFIGURATION CHANGE", "MODIFY ZONE " & ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    Else
                        hist_aud(cuenta_zn, num_part_zn, "CAMBIO CONFIGURACION", "MODIFICA ZONA " & ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    End If
                Else
                    ' A new row also takes particion and nom_cuenta from the frm_client boxes, so
                    ' that form must still hold the current client.
                    dbs.Execute("insert into zonas (cuenta_mst,zona,num_part,particion,nom_cuenta,descripcion,inactiva,url_cam,url_user,url_pass) values ('" & texto_sql(cuenta_zn) & "','" & texto_sql(ComboBox1.Text) & "','" & texto_sql(num_part_zn) & "','" & texto_sql(frm_client.TextBox4.Text) & "','" & texto_sql(frm_client.TextBox1.Text) & "','" & texto_sql(TextBox1.Text) & "','" & CheckBox1.Checked.ToString & "','" & texto_sql(TextBox2.Text) & "','" & texto_sql(TextBox4.Text) & "','" & texto_sql(TextBox3.Text) & "')")
                    If idioma = "English" Then
                        hist_aud(cuenta_zn, num_part_zn, "CONFIGURATION CHANGE", "ADD ZONE " & ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    Else
                        hist_aud(cuenta_zn, num_part_zn, "CAMBIO CONFIGURACION", "AGREGA ZONA " & ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    End If
                End If
                ' Closed before item_zonas, which reopens the same shared rst67.
                rst67.Close()
                item_zonas()
                ' Reloads the saved row, so the editors show what was stored.
                ComboBox1_SelectedIndexChanged(ComboBox1, Nothing)
                ComboBox1.Focus()
            End If
        Catch ex As Exception
            ' A State above zero means the recordset was left open by the failed step, and closing
            ' it lets the next open of rst67 succeed.
            If rst67.State > 0 Then
                rst67.Close()
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Applies the language strings and resets the editors. It enables the disabled checkbox only
    ''' for an operator whose h field is "True", then shows the partition and fills the list.
    ''' </summary>
    Private Sub frm_zonas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_zonas()
        ComboBox1.Text = ""
        TextBox1.Text = ""
        CheckBox1.Checked = "False"
        Dim rst As New ADODB.Recordset
        Try
            ' Frmmon.Label4 holds the operator indice. If no operator row matches, the checkbox
            ' keeps its designer state, which is disabled.
            rst.Open("select indice,h from operador where indice = '" & texto_sql(Frmmon.Label4.Text) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rst.EOF = False Then
                If rst.Fields("h").Value.ToString = "True" Then
                    CheckBox1.Enabled = True
                Else
                    CheckBox1.Enabled = False
                End If
            End If
            rst.Close()
            rst = Nothing
            Label1.Text = num_part_zn
            ' Label2 shows the same frm_client box that is later saved as particion.
            Label2.Text = frm_client.TextBox4.Text
            item_zonas()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Copies every zone from another account and partition into the current one. It refuses to
    ''' copy when the current partition already has any zone, which avoids duplicate zone rows.
    ''' </summary>
    Private Sub CopiarUsuariosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopiarUsuariosToolStripMenuItem.Click
        Dim rst04 As New ADODB.Recordset
        Dim rst05 As New ADODB.Recordset
        Dim respuesta As String

        Try
            ' Lock type 1 opens this recordset read-only, because it is only used to test for
            ' existing rows.
            rst04.Open("select * from zonas where cuenta_mst = '" & texto_sql(cuenta_zn) & "' and num_part = '" & texto_sql(num_part_zn) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Not rst04.EOF Then
                If idioma = "English" Then
                    MsgBox("Already Exists Records", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ya Existen Zonas en esta Partición", MsgBoxStyle.Critical, "Error")
                End If
                rst04.Close()
                rst04 = Nothing
                Exit Sub
            Else
                If idioma = "English" Then
                    respuesta = UCase(InputBox("Enter Account Number", "Enter Account", ""))
                Else
                    respuesta = UCase(InputBox("Ingrese el número de Cuenta", "Ingrese Cuenta", ""))
                End If
                If respuesta = "" Then
                    If idioma = "English" Then
                        MsgBox("Enter Acount Number to be Copy", MsgBoxStyle.Critical, "Error")
                    Else
                        MsgBox("Debe Ingresar el número de Cuenta a Copiar", MsgBoxStyle.Critical, "Error")
                    End If
                ElseIf Len(respuesta) <> 4 Then
                    If idioma = "English" Then
                        MsgBox("Account Number must have 4 Digits", MsgBoxStyle.Critical, "Error")
                    Else
                        MsgBox("El Número de Cuenta debe tener 4 Digitos", MsgBoxStyle.Critical, "Error")
                    End If
                Else
                    Dim respuesta2 As String
                    If idioma = "English" Then
                        respuesta2 = UCase(InputBox("Enter Partition Number", "Enter Partition", ""))
                    Else
                        respuesta2 = UCase(InputBox("Ingrese el Número de Partición", "Ingrese Partición", ""))
                    End If
                    If respuesta2 = "" Then
                        If idioma = "English" Then
                            MsgBox("Enter Partition Numer to be Copy", MsgBoxStyle.Critical, "Error")
                        Else
                            MsgBox("Debe Ingresar el Número de Partición a Copiar", MsgBoxStyle.Critical, "Error")
                        End If
                    ElseIf Len(respuesta2) <> 3 Then
                        If idioma = "English" Then
                            MsgBox("Partition Number must have 3 Digits", MsgBoxStyle.Critical, "Error")
                        Else
                            MsgBox("El Número de Partición debe tener 3 Digitos", MsgBoxStyle.Critical, "Error")
                        End If
                    Else
                        ' Reads the source rows read-only. Each row is inserted under the current
                        ' account and partition, with particion and nom_cuenta taken from
                        ' frm_client.
                        rst05.Open("select * from zonas where cuenta_mst = '" & texto_sql(respuesta) & "' and num_part = '" & texto_sql(respuesta2) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                        While Not rst05.EOF
                            ' A null or empty inactiva becomes "False", and null or empty URL
                            ' fields become "", so every copied row has values in these columns.
                            Dim inact As String = "False"
                            If Not IsDBNull(rst05.Fields("inactiva").Value) Then
                                If rst05.Fields("inactiva").Value.ToString <> "" Then
                                    inact = rst05.Fields("inactiva").Value.ToString
                                End If
                            End If
                            Dim urlcam As String = ""
                            If Not IsDBNull(rst05.Fields("url_cam").Value) Then
                                If rst05.Fields("url_cam").Value.ToString <> "" Then
                                    urlcam = rst05.Fields("url_cam").Value.ToString
                                End If
                            End If
                            Dim urluser As String = ""
                            If Not IsDBNull(rst05.Fields("url_user").Value) Then
                                If rst05.Fields("url_user").Value.ToString <> "" Then
                                    urluser = rst05.Fields("url_user").Value.ToString
                                End If
                            End If
                            Dim urlpass As String = ""
                            If Not IsDBNull(rst05.Fields("url_pass").Value) Then
                                If rst05.Fields("url_pass").Value.ToString <> "" Then
                                    urlpass = rst05.Fields("url_pass").Value.ToString
                                End If
                            End If
                            dbs.Execute("insert into zonas (cuenta_mst,zona,num_part,particion,nom_cuenta,descripcion,inactiva,url_cam,url_user,url_pass) values ('" & texto_sql(cuenta_zn) & "','" & texto_sql(rst05.Fields("zona").Value.ToString) & "','" & texto_sql(num_part_zn) & "','" & texto_sql(frm_client.TextBox4.Text) & "','" & texto_sql(frm_client.TextBox1.Text) & "','" & texto_sql(rst05.Fields("descripcion").Value.ToString) & "','" & texto_sql(inact) & "','" & texto_sql(urlcam) & "','" & texto_sql(urluser) & "','" & texto_sql(urlpass) & "')")
                            rst05.MoveNext()
                        End While
                        rst05.Close()
                        rst05 = Nothing
                        ' No audit entry is written for a copy, and the message appears even when
                        ' the source partition had no zones.
                        item_zonas()
                        If idioma = "English" Then
                            MsgBox("Copied Zones", MsgBoxStyle.Exclamation, "Copied")
                        Else
                            MsgBox("Zonas Copiadas", MsgBoxStyle.Exclamation, "Copiado")
                        End If
                    End If
                End If
            End If
            rst04.Close()
            rst04 = Nothing
        Catch ex As Exception
            If rst05 IsNot Nothing AndAlso rst05.State > 0 Then
                rst05.Close()
            End If
            If rst04 IsNot Nothing AndAlso rst04.State > 0 Then
                rst04.Close()
            End If
            rst04 = Nothing
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same required-field check as saving, then opens frm_aplicar_horarios as a modal
    ''' dialog.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Try
            If ComboBox1.Text = "" Or TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Complete the Required Information to Create the Zone")
                Else
                    MsgBox("Complete los Datos Requeridos para Crear la Zona")
                End If
            Else
                ' The event name must be set before ShowDialog, so the dialog knows it was opened
                ' for zones.
                frm_aplicar_horarios.cargar_evento("zonas")
                frm_aplicar_horarios.TopLevel = True
                frm_aplicar_horarios.ShowDialog()
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' The same filter as TextBox1 but without uppercasing, so the screen password keeps the case
    ''' it was typed in.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If (e.Handled) = (e.KeyChar <> Chr(39)) Then
                e.Handled = True
            ElseIf (e.Handled) = (e.KeyChar <> (Chr(34))) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The same filter as TextBox3, so the screen login name keeps its case.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If (e.Handled) = (e.KeyChar <> Chr(39)) Then
                e.Handled = True
            ElseIf (e.Handled) = (e.KeyChar <> (Chr(34))) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub
End Class
