' Edits the usuarios rows of a single account and partition, whose keys are copied from
' frm_client's controls when the form loads and are then used by every query. item_usuarios
' refills the number list, and ComboBox1_SelectedIndexChanged loads one row into the nine text
' boxes. Save, Delete and copy all run parameterised commands through comando_sql and then call
' item_usuarios again so the list matches the table. Save and Delete also write an audit entry
' through hist_aud with operator details from hora_mon, operador_trn and Frmmon's labels. Errors
' are shown in a message box, except in Button9_Click, which swallows them.
Imports ADODB
''' <summary>
''' Users (usuarios) of the account and partition shown in frm_client: Label1 the account, Label2
''' the partition number and Label3 its name, read from frm_client on Load. ComboBox1 lists the
''' user numbers; choosing one loads its row into TextBox1 to TextBox9, Save (Button1 or F2)
''' updates or inserts it, Delete removes it and the menu copies every user of another partition.
''' frm_aplicar_horarios reads ComboBox1 and TextBox1 to TextBox9 to apply the same user to other
''' accounts (Button9).
''' </summary>
Public Class frm_usr
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Account, partition number, partition name and account name taken from frm_client on Load.
    ''' </summary>
    Dim cuenta_us As String = ""
    Dim num_part_us As String = ""
    Dim particion_us As String = ""
    Dim nom_cuenta_us As String = ""

    ''' <summary>
    ''' Builds a command on dbs whose "?" marks take valores in order, each as wide text.
    ''' </summary>
    Private Function comando_sql(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandType = CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each valor As String In valores
            Dim texto As String = If(valor, "")
            ' A Nothing value is stored as an empty string, so an empty text box writes "" rather
            ' than NULL. Its declared size is at least 1, so an empty value still gets a size of
            ' 1.
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, texto.Length), texto))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Called before each load so that a number with no row, or a deleted one, leaves no values
    ''' from the previous user in the boxes.
    ''' </summary>
    Private Sub limpia_campos()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
    End Sub

    ''' <summary>
    ''' Refills the user numbers of the partition and keeps the number typed in the box.
    ''' </summary>
    Private Sub item_usuarios()
        Dim rst As New ADODB.Recordset
        Try
            ' Items.Clear can reset the box's text, so the typed number is kept here and put back
            ' after the refill.
            Dim usr As String = ComboBox1.Text
            ComboBox1.Items.Clear()
            rst.Open(comando_sql("select usr from usuarios where cuenta_mst = ? and num_part = ? order by usr", cuenta_us, num_part_us), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                ' NULL and empty numbers are skipped, so the list holds only real user numbers in
                ' the order of usr.
                If Not IsDBNull(rst.Fields("usr").Value) AndAlso rst.Fields("usr").Value.ToString <> "" Then
                    ComboBox1.Items.Add(rst.Fields("usr").Value.ToString)
                End If
                rst.MoveNext()
            End While
            rst.Close()
            ComboBox1.Text = usr
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub frm_usr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_usr()
        ' The keys must be set before item_usuarios runs, because its query filters on cuenta_us
        ' and num_part_us; frm_client must already show the account and partition when this form
        ' opens.
        cuenta_us = frm_client.Label1.Text
        num_part_us = frm_client.ComboBox3.Text
        particion_us = frm_client.TextBox4.Text
        nom_cuenta_us = frm_client.TextBox1.Text
        Label1.Text = cuenta_us
        Label2.Text = num_part_us
        Label3.Text = particion_us
        ' The box and the fields start empty, and item_usuarios then restores that empty text
        ' after the refill.
        ComboBox1.Text = ""
        limpia_campos()
        item_usuarios()
    End Sub

    ''' <summary>
    ''' Loads the row of the user number in the box; an unknown number clears the fields.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim rst As New ADODB.Recordset
        Try
            limpia_campos()
            ' The query uses the box text rather than the selected item, so Leave and Save can
            ' call this handler for a number that was typed and not picked.
            rst.Open(comando_sql("select * from usuarios where cuenta_mst = ? and num_part = ? and usr = ?", cuenta_us, num_part_us, ComboBox1.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ' Only the first matching row is read; a NULL column becomes "" because
            ' DBNull.ToString gives an empty string.
            If Not rst.EOF Then
                TextBox1.Text = rst.Fields("nombre").Value.ToString
                TextBox2.Text = rst.Fields("direccion").Value.ToString
                TextBox3.Text = rst.Fields("telefono1").Value.ToString
                ' The boxes pair up as TextBox3/TextBox4 for telefono1/titulo1 and
                ' TextBox5/TextBox6 for telefono2/titulo2. Save follows this mapping even though
                ' its parameter list names the columns in a different order.
                TextBox4.Text = rst.Fields("titulo1").Value.ToString
                TextBox5.Text = rst.Fields("telefono2").Value.ToString
                TextBox6.Text = rst.Fields("titulo2").Value.ToString
                TextBox7.Text = rst.Fields("cargo").Value.ToString
                TextBox8.Text = rst.Fields("clave").Value.ToString
                TextBox9.Text = rst.Fields("nic").Value.ToString
            End If
            rst.Close()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' User numbers have at least 3 digits; a shorter one keeps the focus in the box.
    ''' </summary>
    Private Sub ComboBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Leave
        ' "12" is refused and "123" passes; an empty box is also shorter than 3, so the focus
        ' stays until at least three characters are typed.
        If Len(ComboBox1.Text) < 3 Then
            If idioma = "English" Then
                MsgBox("Enter Minimum 3 Digits for Users", MsgBoxStyle.Exclamation)
            Else
                MsgBox("Ingrese 3 Dígitos mínimo para los Usuarios", MsgBoxStyle.Exclamation)
            End If
            ComboBox1.Focus()
            Exit Sub
        End If
        ' Typing a number does not raise SelectedIndexChanged, so leaving the box is what loads
        ' the row of a typed number.
        ComboBox1_SelectedIndexChanged(ComboBox1, Nothing)
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Digits and control keys such as Backspace pass through; every other key is dropped
        ' before it reaches the box.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Saves the user in the box: updates the row of the account, partition and number when it
    ''' exists and inserts it otherwise. Number and name are required. Both write an audit entry.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rst As New ADODB.Recordset
        Try
            ' The number and TextBox1, the name, are the only required fields; the other seven may
            ' be empty.
            If ComboBox1.Text = "" Or TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Complete the Required Information to Create the User")
                Else
                    MsgBox("Complete los Datos Requeridos para Crear el Usuario")
                End If
                Exit Sub
            End If
            ' This lookup on account, partition and number decides between the update and the
            ' insert below.
            rst.Open(comando_sql("select usr from usuarios where cuenta_mst = ? and num_part = ? and usr = ?", cuenta_us, num_part_us, ComboBox1.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If Not rst.EOF Then
                ' The values follow the order of the "?" markers, so telefono2 receives TextBox5
                ' and titulo1 receives TextBox4, the same pairing the load uses.
                comando_sql("update usuarios set nombre = ?, direccion = ?, telefono1 = ?, telefono2 = ?, titulo1 = ?, titulo2 = ?, cargo = ?, clave = ?, nic = ? where cuenta_mst = ? and num_part = ? and usr = ?", TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox5.Text, TextBox4.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, TextBox9.Text, cuenta_us, num_part_us, ComboBox1.Text).Execute()
                If idioma = "English" Then
                    hist_aud(cuenta_us, num_part_us, "CONFIGURATION CHANGE", "MODIFIED USER " & TextBox1.Text & " - " & ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                Else
                    hist_aud(cuenta_us, num_part_us, "CAMBIO CONFIGURACION", "MODIFICA USUARIO " & TextBox1.Text & " - " & ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                End If
            Else
                ' Fourteen columns take fourteen values in matching order; nom_cuenta and
                ' particion come from the values frm_client held at load.
                comando_sql("insert into usuarios (cuenta_mst,usr,num_part,nom_cuenta,particion,nombre,direccion,telefono1,telefono2,titulo1,titulo2,cargo,clave,nic) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cuenta_us, ComboBox1.Text, num_part_us, nom_cuenta_us, particion_us, TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox5.Text, TextBox4.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, TextBox9.Text).Execute()
                If idioma = "English" Then
                    hist_aud(cuenta_us, num_part_us, "CONFIGURATION CHANGE", "ADD USER " & TextBox1.Text & " - " & ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                Else
                    hist_aud(cuenta_us, num_part_us, "CAMBIO CONFIGURACION", "AGREGA USUARIO " & TextBox1.Text & " - " & ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                End If
            End If
            ' The lookup recordset stays open across the write and is closed here; if the write
            ' fails, the Catch closes it instead.
            rst.Close()
            ' Refreshes the list so a new number appears, reloads the row as stored, and returns
            ' the focus for the next entry.
            item_usuarios()
            ComboBox1_SelectedIndexChanged(ComboBox1, Nothing)
            ComboBox1.Focus()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the user in the box after a Yes/No question and writes an audit entry.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If ComboBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the User to Delete")
                Else
                    MsgBox("Ingrese el Usuario a Eliminar")
                End If
                Exit Sub
            End If
            Dim resp As String
            If idioma = "English" Then
                resp = MsgBox("Want to Delete the User", MsgBoxStyle.YesNo, "Delete User")
            Else
                resp = MsgBox("Desea Eliminar el Usuario", MsgBoxStyle.YesNo, "Borrar Usuario")
            End If
            If resp = vbYes Then
                ' The delete and its audit entry run whether or not a row matched the number.
                comando_sql("delete from usuarios where cuenta_mst = ? and num_part = ? and usr = ?", cuenta_us, num_part_us, ComboBox1.Text).Execute()
                If idioma = "English" Then
                    hist_aud(cuenta_us, num_part_us, "CONFIGURATION CHANGE", "DELETE USER " & ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                Else
                    hist_aud(cuenta_us, num_part_us, "CAMBIO CONFIGURACION", "ELIMINA USUARIO " & ComboBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                End If
                ' Clears the box before item_usuarios so its refill restores an empty text rather
                ' than the deleted number.
                ComboBox1.Text = ""
                limpia_campos()
                item_usuarios()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Copies every user of another account and partition into this partition; refused when the
    ''' partition already has users.
    ''' </summary>
    Private Sub CopiarUsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiarUsuariosToolStripMenuItem.Click
        Dim rst As New ADODB.Recordset
        Try
            ' Only the existence of a row matters here; the recordset is closed before the user is
            ' asked anything.
            rst.Open(comando_sql("select usr from usuarios where cuenta_mst = ? and num_part = ?", cuenta_us, num_part_us), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Dim hay As Boolean = Not rst.EOF
            rst.Close()
            If hay Then
                If idioma = "English" Then
                    MsgBox("Already Exists Records", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ya Existen Usuarios en esta Partición", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If
            Dim respuesta As String
            If idioma = "English" Then
                ' Only the length is checked: the text is upper-cased, and four characters of any
                ' kind pass, for example "12a4" becomes "12A4".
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
                Exit Sub
            ElseIf Len(respuesta) <> 4 Then
                If idioma = "English" Then
                    MsgBox("Account Number must have 4 Digits", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("El Número de Cuenta debe tener 4 Digitos", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If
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
                Exit Sub
            ElseIf Len(respuesta2) <> 3 Then
                If idioma = "English" Then
                    MsgBox("Partition Number must have 3 Digits", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("El Número de Partición debe tener 3 Digitos", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If
            rst = New ADODB.Recordset
            rst.Open(comando_sql("select * from usuarios where cuenta_mst = ? and num_part = ?", respuesta, respuesta2), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                ' Each source row is inserted under this form's account and partition, with this
                ' partition's nom_cuenta and particion. The usr value and the contact fields are
                ' kept from the source. No audit entry is written for the copy.
                comando_sql("insert into usuarios (cuenta_mst,usr,num_part,nom_cuenta,particion,nombre,direccion,telefono1,telefono2,titulo1,titulo2,cargo,clave,nic) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cuenta_us, rst.Fields("usr").Value.ToString, num_part_us, nom_cuenta_us, particion_us, rst.Fields("nombre").Value.ToString, rst.Fields("direccion").Value.ToString, rst.Fields("telefono1").Value.ToString, rst.Fields("telefono2").Value.ToString, rst.Fields("titulo1").Value.ToString, rst.Fields("titulo2").Value.ToString, rst.Fields("cargo").Value.ToString, rst.Fields("clave").Value.ToString, rst.Fields("nic").Value.ToString).Execute()
                rst.MoveNext()
            End While
            rst.Close()
            item_usuarios()
            If idioma = "English" Then
                ' The message appears even when the source partition had no users, since zero rows
                ' still end the loop normally.
                MsgBox("Copied Users", MsgBoxStyle.Exclamation, "Copied")
            Else
                MsgBox("Usuarios Copiados", MsgBoxStyle.Exclamation, "Copiado")
            End If
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Opens frm_aplicar_horarios to apply the user in the boxes to other accounts; it reads
    ''' ComboBox1 and TextBox1 to TextBox9 of this form when it applies.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Try
            ' Uses the same required-field check as Save, because frm_aplicar_horarios takes the
            ' number and fields from these boxes.
            If ComboBox1.Text = "" Or TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Complete the Required Information to Create the User")
                Else
                    MsgBox("Complete los Datos Requeridos para Crear el Usuario")
                End If
            Else
                ' ShowDialog blocks until frm_aplicar_horarios closes, so the boxes cannot change
                ' while it reads them.
                frm_aplicar_horarios.cargar_evento("usuarios")
                frm_aplicar_horarios.TopLevel = True
                frm_aplicar_horarios.ShowDialog()
            End If
        Catch ex As Exception
            ' An error here is cleared without any message, unlike the other handlers.
            Err.Clear()
        End Try
    End Sub

    Private Sub frm_usr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' F2 runs the same path as the Save button, including its required-field check and
            ' audit entry.
            Button1_Click(Button1, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub
End Class
