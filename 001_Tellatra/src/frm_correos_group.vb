Imports ADODB
''' <summary>
''' Keeps one group's address list in ListView1 and the ticked event types of the selected address
''' in ListView2, reading and writing through the shared connection dbs; Label1 carries the group
''' key used by every query.
''' </summary>
Public Class frm_correos_group

    Dim lengua As New lenguaje
    ''' <summary>
    ''' Set to 1 by actualiza_lv2 just before it ticks a box in code, so the ItemCheck that this
    ''' raises skips the database write; ListView2_ItemCheck puts it back to 0.
    ''' </summary>
    Dim val_check As Integer = 0

    'Declaración de cuentas 
    Dim rst_correos As Recordset = New Recordset
    ''' <summary>
    ''' rst_tipos lists every event type; rst_tipos_sms holds the type links for one address and
    ''' group.
    ''' </summary>
    Dim rst_tipos As Recordset = New Recordset

    'Tipo de Sms 
    Dim rst_tipos_sms As Recordset = New Recordset

    ''' <summary>
    ''' Entry point: the group key goes into Label1 and the name into Label2 before either list is
    ''' filled, because actualiza_lv1 and later handlers read the key back from Label1.
    ''' </summary>
    Friend Sub cargar_correo(ByVal grupo As String, ByVal nom_grupo As String)

        lengua.lgj_frm_correos_group()

        Label1.Text = grupo
        Label2.Text = nom_grupo
        ListView1.Items.Clear()
        ListView2.Items.Clear()

        Call actualiza_lv1(grupo)

    End Sub

    Private Function texto_sql(ByVal valor As String) As String
        ' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. O'Neil
        ' becomes O''Neil.
        Return Replace(valor, "'", "''")
    End Function

    Private Sub actualiza_lv1(ByVal grupo As String)
        Dim item As ListViewItem

        rst_correos = New Recordset

        ListView1.Items.Clear()
        ' A new Recordset is opened on each refresh and closed after the loop, so the list always
        ' mirrors the table for this group.
        rst_correos.Open("select * from correos_group_conf where grupo = '" & texto_sql(grupo) & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
        Do While rst_correos.EOF = False
            item = ListView1.Items.Add(rst_correos.Fields("id").Value.ToString)
            item.SubItems.Add(1).Text = rst_correos.Fields("mail").Value.ToString

            ' The Referencia column is added only for a non-null, non-empty value, so such rows
            ' have just two subitems.
            If IsDBNull(rst_correos.Fields("referencia").Value) = False Then
                If rst_correos.Fields("referencia").Value.ToString <> "" Then
                    item.SubItems.Add(2).Text = rst_correos.Fields("referencia").Value.ToString
                End If
            End If

            item = Nothing
            rst_correos.MoveNext()
        Loop
        rst_correos.Close()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim contador As Integer

        Try

            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Mail for Messaging", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ingrese el Correo para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If

            ' InStr is 1-based and returns 0 when the text is not found, so 0 here means there is
            ' no @.
            If InStr(TextBox1.Text, "@") = 0 Then
                If idioma = "English" Then
                    MsgBox("The Email Address is not Valid!!! Exm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("La Dirección de Correo no es Válida!!! Ejm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If

            If InStr(InStr(TextBox1.Text, "@"), TextBox1.Text, ".") = 0 Then
                If idioma = "English" Then
                    MsgBox("The Email Address is not Valid!!! Exm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("La Dirección de Correo no es Válida!!! Ejm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If

            If ListView1.Items.Count > 0 Then

                ' The duplicate check is an exact, case-sensitive match against the mail column of
                ' the rows already loaded for this group.
                For contador = 0 To ListView1.Items.Count - 1

                    If TextBox1.Text = ListView1.Items(contador).SubItems(1).Text Then
                        If idioma = "English" Then
                            MsgBox("Mail Address Already Exists", MsgBoxStyle.Critical, "Error")
                        Else
                            MsgBox("El Correo Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                        End If
                        Exit Sub
                    End If

                Next

            End If

            ' After the insert, both boxes are cleared and the list is reloaded, so the new row
            ' shows with the id the database gave it.
            dbs.Execute("Insert into correos_group_conf(grupo,mail,referencia)values('" & texto_sql(Label1.Text) & "','" & texto_sql(TextBox1.Text) & "','" & texto_sql(TextBox2.Text) & "')")
            TextBox1.Text = ""
            TextBox2.Text = ""
            Call actualiza_lv1(Label1.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' The row is matched by id, group and mail together, and the id text must convert
                ' with CLng.
                dbs.Execute("delete from correos_group_conf where id = " & CLng(ListView1.FocusedItem.Text) & " and grupo = '" & texto_sql(Label1.Text) & "' and mail = '" & texto_sql(ListView1.FocusedItem.SubItems(1).Text) & "'")
                ' Type links store the address id as text in id_mail, so it is quoted here, unlike
                ' the numeric id in the previous delete.
                dbs.Execute("delete from correos_group_tipo where grupo = '" & texto_sql(Label1.Text) & "' and id_mail = '" & texto_sql(ListView1.FocusedItem.Text) & "'")
                Call actualiza_lv1(Label1.Text)
                ' The reload leaves no address selected, so the type list is emptied rather than
                ' left showing the deleted address.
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
                MsgBox("There are no Numbers to Delete", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("No Existen Números para Eliminar", MsgBoxStyle.Critical, "Error")
            End If
        End If

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Letters, digits, control keys such as Backspace and separators pass through; any other
        ' non-punctuation key is blocked.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not e.KeyChar = Chr(39) Then
                e.Handled = True
            ElseIf e.Handled = Not e.KeyChar = Chr(34) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not e.KeyChar = Chr(39) Then
                e.Handled = True
            ElseIf e.Handled = Not e.KeyChar = Chr(34) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ListView2_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try

            ' Writes only for a user click: val_check must be 0, an address must be selected and
            ' the type list must be filled.
            If val_check = 0 Then
                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        If ListView2.Items.Count > 0 Then

                            ' ItemCheck fires before the box changes, so Checked still holds the
                            ' old state: False means the type is being ticked and a link is added,
                            ' True means it is being unticked and the link is removed.
                            If ListView2.Items(e.Index).Checked = False Then

                                rst_tipos_sms = New Recordset
                                rst_tipos_sms.Open("select * from correos_group_tipo where id_mail = '" & texto_sql(ListView1.FocusedItem.Text) & "' and grupo = '" & texto_sql(Label1.Text) & "' and tipo = '" & texto_sql(ListView2.Items(e.Index).Text) & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)

                                ' The link is inserted only if no row for this address, group and
                                ' type exists, so rows are never duplicated.
                                If rst_tipos_sms.EOF = True Then
                                    dbs.Execute("insert into correos_group_tipo(grupo,id_mail,tipo) values ('" & texto_sql(Label1.Text) & "','" & texto_sql(ListView1.FocusedItem.Text) & "','" & texto_sql(ListView2.Items(e.Index).Text) & "')")
                                End If
                                rst_tipos_sms.Close()

                            ElseIf ListView2.Items(e.Index).Checked = True Then
                                rst_tipos_sms.Open("delete from correos_group_tipo where id_mail = '" & texto_sql(ListView1.FocusedItem.Text) & "' and grupo = '" & texto_sql(Label1.Text) & "' and tipo = '" & texto_sql(ListView2.Items(e.Index).Text) & "'")
                            End If

                        End If
                    End If
                End If
            End If
            ' Always reset, so only the one check made by actualiza_lv2 is skipped.
            val_check = 0

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' Every new selection rebuilds the type list from the database for the focused
                ' address.
                Call actualiza_lv2(Label1.Text, ListView1.FocusedItem.Text)
            End If
        End If

    End Sub

    Private Sub actualiza_lv2(ByVal cuenta As String, ByVal id_sms As Long)
        Try

            rst_tipos_sms = New Recordset
            ' Link rows are found by the focused item's id and the Label1 group.
            rst_tipos_sms.Open("select * from correos_group_tipo where id_mail = '" & texto_sql(ListView1.FocusedItem.Text) & "' and grupo = '" & texto_sql(Label1.Text) & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)

            ListView2.Items.Clear()
            rst_tipos = New Recordset
            ' The outer loop walks every type by name; for each one, the inner loop requeries the
            ' links and scans them from the start, so the cost is types times links.
            rst_tipos.Open("select * from tipos  order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Do While rst_tipos.EOF = False
                ListView2.Items.Add(rst_tipos.Fields("nombre").Value.ToString)
                rst_tipos_sms.Requery()
                Do While rst_tipos_sms.EOF = False
                    If rst_tipos_sms.Fields("tipo").Value.ToString = rst_tipos.Fields("nombre").Value.ToString Then
                        ' Set right before the Checked change so the ItemCheck raised by it does
                        ' not write back what was just read.
                        val_check = 1
                        ' The type just added is the last item, so Count - 1 is its index.
                        ListView2.Items(ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_sms.MoveNext()
                Loop
                rst_tipos.MoveNext()
            Loop
            rst_tipos.Close()
            rst_tipos_sms.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub frm_correos_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Drops the form's references to its three recordsets when it closes.
        rst_correos = Nothing
        rst_tipos = Nothing
        rst_tipos_sms = Nothing
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Each edit replaces the box's content with what valida_textbox returns for it.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub
End Class
