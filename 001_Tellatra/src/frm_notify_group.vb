''' <summary>
''' Edits the notification levels of one group and the types each level covers, stored in
''' notify_group_conf and notify_group_tipo through the shared ADO connection dbs. cargar_notify has
''' to be called first. It puts the group key and name into Label1 and Label2, and every later query
''' and insert reads Label1 as the group. It also fills ListView1 with that group's levels.
''' Selecting a level lists every row of tipos in ListView2, with the types linked to that level
''' checked. Checking or unchecking a type writes or deletes its link row straight away, while
''' Button1 adds a level and Button2 removes a level together with its type links.
''' </summary>
Public Class frm_notify_group
    Private lengua As New lenguaje
    ''' <summary>
    ''' Flag that actualiza_lv2 sets to 1 just before it checks an item in code, so the ItemCheck
    ''' event this raises skips its database writes; the handler then resets it to 0.
    ''' </summary>
    Private val_check As Integer = 0
    ''' <summary>
    ''' Form-wide recordsets: actualiza_lv1 reopens rst_notify, actualiza_lv2 reopens the other two,
    ''' and the ItemCheck handler reuses rst_tipos_notify for its existence check.
    ''' </summary>
    Dim rst_notify As New ADODB.Recordset
    Dim rst_tipos As New ADODB.Recordset
    Dim rst_tipos_notify As New ADODB.Recordset
    Friend Sub cargar_notify(ByVal grupo As String, ByVal nom_grupo As String)
        ' The choices are a blank entry followed by "1" to "999"; the blank entry is what Button1
        ' rejects as no level chosen.
        ComboBox1.Items.Clear()

        ComboBox1.Items.Add("")

        For i = 1 To 999
            ComboBox1.Items.Add(CStr(i))
        Next

        ' Label1 keeps the group key that every later command binds as grupo.
        Label1.Text = grupo
        Label2.Text = nom_grupo

        ListView1.Items.Clear()
        ListView2.Items.Clear()

        actualiza_lv1(grupo)
    End Sub
    ''' <summary>
    ''' Binds each value, in order, to one ? placeholder as a Unicode string input parameter; the
    ''' size is the string length with a minimum of 1, so an empty value still gets a positive size.
    ''' </summary>
    Private Function nuevo_comando(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim comando As New ADODB.Command
        comando.ActiveConnection = dbs
        comando.CommandText = sql
        For Each valor As String In valores
            comando.Parameters.Append(comando.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(valor), 1), valor))
        Next
        Return comando
    End Function
    Private Sub actualiza_lv1(ByVal grupo As String)
        rst_notify = New ADODB.Recordset
        ListView1.Items.Clear()
        rst_notify.Open(nuevo_comando("select * from notify_group_conf where grupo = ?", grupo), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        While rst_notify.EOF = False
            Dim item As ListViewItem = Me.ListView1.Items.Add(rst_notify.Fields("id").Value.ToString)
            ' Column 0 holds the row id, column 1 the level and column 2 the reference; rows with
            ' a null referencia get no column 2.
            item.SubItems.Add(1).Text = rst_notify.Fields("nivel").Value.ToString()
            If Not IsDBNull(rst_notify.Fields("referencia").Value) Then
                item.SubItems.Add(2).Text = rst_notify.Fields("referencia").Value.ToString()
            End If
            item = Nothing
            rst_notify.MoveNext()
        End While
        rst_notify.Close()

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try


            ' Checks run in order (level, then reference, then duplicate level), and the first one
            ' that fails stops the insert.
            If ComboBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Choose Level for Sending Notifications", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                Else
                    MsgBox("Elija el Nivel para Envío de Notificaciones", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If
            ElseIf TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter Reference for Sending Notifications", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                Else
                    MsgBox("Ingrese Referencia para Envío de Notificaciones", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If

            Else

                If ListView1.Items.Count > 0 Then
                    Dim i As Integer
                    For i = 0 To ListView1.Items.Count - 1
                        ' Levels are compared as text, so choosing "3" when a row already shows
                        ' "3" in column 1 is refused.
                        If ComboBox1.Text = ListView1.Items(i).SubItems(1).Text Then
                            If idioma = "English" Then
                                MsgBox("Level Already Exists", MsgBoxStyle.Critical, "Error")
                                Exit Sub
                            Else
                                MsgBox("El Nivel Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                                Exit Sub
                            End If
                        End If
                    Next
                End If
            End If


            ' Reloading ListView1 afterwards is what brings in the id that the database gave the
            ' new row.
            nuevo_comando("Insert into notify_group_conf(grupo,nivel,referencia)values(?,?,?)", Label1.Text, ComboBox1.Text, TextBox1.Text).Execute()
            ComboBox1.Text = ""
            TextBox1.Text = ""

            actualiza_lv1(Label1.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' The id of the focused row goes through CLng into the SQL text, and the group and
                ' level are bound as parameters.
                nuevo_comando("delete from notify_group_conf where id = " & CLng(ListView1.FocusedItem.Text) & " and grupo = ? and nivel = ?", Label1.Text, ListView1.FocusedItem.SubItems(1).Text).Execute()
                ' Type links point to a level by its id in id_nivel, so they are deleted with it;
                ' ListView2 is cleared because it showed that level's types.
                nuevo_comando("delete from notify_group_tipo where grupo = ? and id_nivel = ?", Label1.Text, ListView1.FocusedItem.Text).Execute()
                actualiza_lv1(Label1.Text)
                ListView2.Items.Clear()
            Else
                If idioma = "English" Then
                    MsgBox("Choose a Number for Delete", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Debe Elejir un Número para Eliminar", MsgBoxStyle.Critical, "Error")
                End If

            End If
        Else

            If idioma = "English" Then
                MsgBox("There are no Numbers to Remove", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("No Existen Números para Eliminar", MsgBoxStyle.Critical, "Error")
            End If
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the checked state changes, so Checked = False means the item is being
    ''' checked (insert a link if none exists) and True means it is being unchecked (delete the
    ''' link).
    ''' </summary>
    Private Sub ListView2_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try
            If val_check = 0 Then

                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        If ListView2.Items.Count > 0 Then

                            If ListView2.Items(e.Index).Checked = False Then
                                rst_tipos_notify = New ADODB.Recordset
                                ' Looking for an existing link first keeps a repeated check from
                                ' inserting a second identical row.
                                rst_tipos_notify.Open(nuevo_comando("select * from notify_group_tipo where id_nivel = ? and grupo = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                                If rst_tipos_notify.EOF = True Then
                                    nuevo_comando("insert into notify_group_tipo(grupo,id_nivel,tipo) values (?,?,?)", Label1.Text, ListView1.FocusedItem.Text, ListView2.Items(e.Index).Text).Execute()
                                End If
                                rst_tipos_notify.Close()
                            ElseIf ListView2.Items(e.Index).Checked = True Then
                                nuevo_comando("delete from notify_group_tipo where id_nivel = ? and grupo = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text).Execute()
                            End If

                        End If
                    End If
                End If
            End If
            ' Reset in every case, so only the one programmatic check that set the flag gets
            ' skipped.
            val_check = 0

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' The focused item's text is the level id, which actualiza_lv2 receives as a Long.
                actualiza_lv2(Label1.Text, ListView1.FocusedItem.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The level comes from ListView1.FocusedItem and the group from Label1, and every row of tipos
    ''' is listed whether linked or not.
    ''' </summary>
    Private Sub actualiza_lv2(ByVal cuenta As String, ByVal id_sms As Long)

        Try
            rst_tipos_notify = New ADODB.Recordset
            rst_tipos_notify.Open(nuevo_comando("select * from notify_group_tipo where id_nivel = ? and grupo = ?", ListView1.FocusedItem.Text, Label1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ListView2.Items.Clear()
            rst_tipos = New ADODB.Recordset
            rst_tipos.Open("select * from tipos  order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            While rst_tipos.EOF = False
                Dim item As ListViewItem = Me.ListView2.Items.Add(rst_tipos.Fields("nombre").Value.ToString)

                item = Nothing


                ' Requery rewinds the link recordset, so each type is compared against all links;
                ' with 4 types and 2 links this reads 8 link rows.
                rst_tipos_notify.Requery()
                While rst_tipos_notify.EOF = False
                    If rst_tipos_notify.Fields("tipo").Value.ToString = rst_tipos.Fields("nombre").Value.ToString Then
                        ' Set right before the check so the ItemCheck handler treats it as
                        ' display, not a user change.
                        val_check = 1
                        Me.ListView2.Items.Item(Me.ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_notify.MoveNext()
                End While
                rst_tipos.MoveNext()
            End While

            rst_tipos.Close()
            rst_tipos_notify.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub frm_correos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Drops the form's references to the recordsets when the window closes.
        rst_notify = Nothing
        rst_tipos = Nothing
        rst_tipos_notify = Nothing
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frm_notify_group_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_notify_group()
        TextBox1.Text = ""
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Letters, digits, control keys such as backspace, and separators pass; punctuation passes
        ' except apostrophe and double quote; anything else, such as + or $, is blocked.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then

            ' Works because Handled is False when the event arrives and Not applies to the
            ' comparison: for ' the test is False = Not True, which is true and blocks the key,
            ' while for - it is False = Not False, which is false and falls through to allow it.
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

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Text that arrives without typed keys, such as a paste, skips the KeyPress filter, so
        ' every change also goes through valida_textbox and its result replaces the text.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub
End Class
