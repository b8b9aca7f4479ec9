''' <summary>
''' Lets the user manage, for one tag shown in Label1, the phone numbers stored in
''' sms_msj_tag_gprs_conf (each with a provider code 1–7 and an optional reference), and the alert
''' types linked to each number in sms_msj_tag_gprs_tipo. cargar_sms must be called first, because
''' every later query reads the tag back from Label1. Selecting a number in ListView1 sets the
''' provider radio button and fills ListView2 with every row of tipos, checking those already
''' linked. Checking or unchecking an item in ListView2 inserts or deletes a link row. val_check is
''' shared between actualiza_lv2 and ListView2_ItemCheck so that checks set by code do not write to
''' the database.
''' </summary>
Public Class frm_sms_tag_gprs
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Set to 1 just before code checks an item in ListView2. ListView2_ItemCheck then skips its
    ''' database work and sets it back to 0.
    ''' </summary>
    Dim val_check As Integer = 0
    Dim rst_sms As New ADODB.Recordset
    Dim rst_tipos As New ADODB.Recordset
    Dim rst_tipos_sms As New ADODB.Recordset

    ''' <summary>
    ''' Entry point for the form. It stores the tag and its name in the labels, empties both lists
    ''' and loads the numbers for that tag. The types list stays empty until a number is selected.
    ''' </summary>
    Friend Sub cargar_sms(ByVal tag_gprs As String, ByVal nom_tag_gprs As String)
        Label1.Text = tag_gprs
        Label2.Text = nom_tag_gprs

        Me.ListView1.Items.Clear()
        Me.ListView2.Items.Clear()
        actualiza_lv1(tag_gprs)
    End Sub

    ''' <summary>
    ''' Builds a text command on the global dbs connection and binds each value, in order, as an
    ''' input string parameter to the next ? in the SQL. The size is at least 1, so an empty string
    ''' such as a blank reference still gets a nonzero parameter size.
    ''' </summary>
    Private Function comando_sql(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        For Each valor As String In valores
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(valor.Length, 1), valor))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Reloads ListView1 from the database. Column 0 is the row id, SubItems(1) is the number and
    ''' SubItems(2) is the reference. Button1 and Button2 depend on the number being at SubItems(1).
    ''' </summary>
    Private Sub actualiza_lv1(ByVal tag_gprs As String)
        rst_sms = New ADODB.Recordset
        Me.ListView1.Items.Clear()

        rst_sms.Open(comando_sql("select * from sms_msj_tag_gprs_conf where tag = ?", tag_gprs), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Do While Not rst_sms.EOF
            With ListView1.Items.Add(rst_sms.Fields("id").Value.ToString)
                ' SubItems.Add(1) creates the subitem with placeholder text, which the assignment
                ' then overwrites.
                .SubItems.Add(1).Text = rst_sms.Fields("num_sms").Value.ToString 'numero celular

                ' A null or empty reference adds no third subitem, so rows can have different
                ' subitem counts.
                If Not IsDBNull(rst_sms.Fields("referencia").Value) Then
                    If Not rst_sms.Fields("referencia").Value.ToString = "" Then
                        .SubItems.Add(2).Text = rst_sms.Fields("referencia").Value.ToString 'referencia sms
                    End If
                End If
            End With
            rst_sms.MoveNext()
        Loop
        rst_sms.Close()
    End Sub

    ''' <summary>
    ''' Adds a number in four steps: check that a number was typed, check that a provider was
    ''' chosen, reject a number already in the list, then insert the row, reset the inputs and
    ''' reload the list. Any exception is shown as a message and nothing else is undone.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim val_cab As Integer

        Try
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Phone Number for Messaging", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ingrese el Número de Teléfono para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                End If
            Else

                If Me.RadioButton1.Checked = False And Me.RadioButton2.Checked = False And Me.RadioButton3.Checked = False And Me.RadioButton4.Checked = False And Me.RadioButton5.Checked = False And Me.RadioButton6.Checked = False And Me.RadioButton7.Checked = False Then
                    If idioma = "English" Then
                        MsgBox("Choose Telephony Provider to be Used", MsgBoxStyle.Exclamation, "Error")
                    Else
                        MsgBox("Elija el Proveedor de Telefonía que va a usar", MsgBoxStyle.Exclamation, "Error")
                    End If


                Else
                    'validar cabecera
                    If Me.ListView1.Items.Count > 0 Then
                        ' The duplicate check is an exact text comparison against the numbers on
                        ' screen, which are this tag's rows only. For example, "555" already
                        ' listed with provider 1 is rejected, but it can be added again when
                        ' provider 5 or 6 is chosen.
                        For val_cab = 0 To Me.ListView1.Items.Count - 1
                            If TextBox1.Text = ListView1.Items(val_cab).SubItems(1).Text Then
                                If Me.RadioButton6.Checked = False And Me.RadioButton5.Checked = False Then 'los web services admiten numeros repetidos
                                    If idioma = "English" Then
                                        MsgBox("Number already is Entered", MsgBoxStyle.Critical, "Error")
                                    Else
                                        MsgBox("El Número Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                                    End If
                                    Exit Sub
                                End If

                            End If
                        Next
                    End If

                    ' The chosen radio button decides the puerto value, sent as the text "1" to
                    ' "7". The reference from TextBox2 may be empty.
                    If Me.RadioButton1.Checked = True Then
                        comando_sql("Insert into sms_msj_tag_gprs_conf(tag,num_sms,puerto,referencia)values(?,?,?,?)", Me.Label1.Text, Me.TextBox1.Text, "1", Me.TextBox2.Text).Execute()
                    ElseIf Me.RadioButton2.Checked = True Then
                        comando_sql("Insert into sms_msj_tag_gprs_conf(tag,num_sms,puerto,referencia)values(?,?,?,?)", Me.Label1.Text, Me.TextBox1.Text, "2", Me.TextBox2.Text).Execute()
                    ElseIf Me.RadioButton3.Checked = True Then
                        comando_sql("Insert into sms_msj_tag_gprs_conf(tag,num_sms,puerto,referencia)values(?,?,?,?)", Me.Label1.Text, Me.TextBox1.Text, "3", Me.TextBox2.Text).Execute()
                    ElseIf Me.RadioButton4.Checked = True Then
                        comando_sql("Insert into sms_msj_tag_gprs_conf(tag,num_sms,puerto,referencia)values(?,?,?,?)", Me.Label1.Text, Me.TextBox1.Text, "4", Me.TextBox2.Text).Execute()
                    ElseIf Me.RadioButton5.Checked = True Then
                        comando_sql("Insert into sms_msj_tag_gprs_conf(tag,num_sms,puerto,referencia)values(?,?,?,?)", Me.Label1.Text, Me.TextBox1.Text, "5", Me.TextBox2.Text).Execute()
                    ElseIf Me.RadioButton6.Checked = True Then
                        comando_sql("Insert into sms_msj_tag_gprs_conf(tag,num_sms,puerto,referencia)values(?,?,?,?)", Me.Label1.Text, Me.TextBox1.Text, "6", Me.TextBox2.Text).Execute()
                    ElseIf Me.RadioButton7.Checked = True Then
                        comando_sql("Insert into sms_msj_tag_gprs_conf(tag,num_sms,puerto,referencia)values(?,?,?,?)", Me.Label1.Text, Me.TextBox1.Text, "7", Me.TextBox2.Text).Execute()
                    End If

                    ' Clearing the inputs and every provider button leaves no stale choice for the
                    ' next entry.
                    Me.TextBox1.Text = ""
                    Me.TextBox2.Text = ""
                    Me.RadioButton1.Checked = False
                    Me.RadioButton2.Checked = False
                    Me.RadioButton3.Checked = False
                    Me.RadioButton4.Checked = False
                    Me.RadioButton5.Checked = False
                    Me.RadioButton6.Checked = False
                    Me.RadioButton7.Checked = False
                    ' Reloading clears ListView1, so any earlier selection is lost.
                    actualiza_lv1(Me.Label1.Text)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the focused number and then its type links. Both deletes read FocusedItem, so they
    ''' must run before actualiza_lv1 rebuilds the list.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Me.ListView1.Items.Count > 0 Then
            'verificar si hay uno seleccionado
            If Me.ListView1.SelectedItems.Count > 0 Then
                'Eliminar el Telefono y sus tipos de la base y actualizar la lista
                comando_sql("delete from sms_msj_tag_gprs_conf where  id = " & CLng(Me.ListView1.FocusedItem.Text) & " and tag = ? and num_sms = ?", Me.Label1.Text, Me.ListView1.FocusedItem.SubItems(1).Text).Execute()

                ' The link rows are matched on the id text and the tag. Without this step, orphan
                ' type links would remain for the deleted id.
                comando_sql("delete from sms_msj_tag_gprs_tipo where tag = ? and id_sms = ?", Me.Label1.Text, Me.ListView1.FocusedItem.Text).Execute()

                actualiza_lv1(Me.Label1.Text)

                ' ListView2 showed the types of the deleted number, so it is emptied rather than
                ' refreshed.
                Me.ListView2.Items.Clear()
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
    ''' Allows digits, control keys such as backspace, and separators such as space. Letters and
    ''' symbols are blocked: "-" passes as punctuation, while "+" is a math symbol and is rejected.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' These comparisons rely on e.Handled being False on entry. The first branch is taken
            ' only for an apostrophe and the second only for a double quote, so those two are
            ' blocked and all other punctuation is allowed.
            If e.Handled = (e.KeyChar <> "'"c) Then
                e.Handled = True
            ElseIf e.Handled = (e.KeyChar <> """"c) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as TextBox1 but letters are also allowed, so a reference can hold words, digits,
    ''' spaces and punctuation other than apostrophes and double quotes.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = (e.KeyChar <> "'"c) Then
                e.Handled = True
            ElseIf e.Handled = (e.KeyChar <> """"c) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so Checked still holds the old value.
    ''' Unchecked means the user is checking the type, which leads to an insert. Checked means the
    ''' user is unchecking it, which leads to a delete.
    ''' </summary>
    Private Sub ListView2_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try
            ' When val_check is 1, the check comes from actualiza_lv2 and the database is left
            ' unchanged.
            If val_check = 0 Then
                If Me.ListView1.Items.Count > 0 Then
                    'verificar si hay uno seleccionado
                    If Me.ListView1.SelectedItems.Count > 0 Then
                        If Me.ListView2.Items.Count > 0 Then
                            If Me.ListView2.Items(e.Index).Checked = False Then
                                rst_tipos_sms = New ADODB.Recordset
                                ' The lookup is done before inserting so the same type is not
                                ' linked twice to the same number and tag.
                                rst_tipos_sms.Open(comando_sql("select * from sms_msj_tag_gprs_tipo where id_sms = ? and tag = ? and tipo = ?", ListView1.FocusedItem.Text, Me.Label1.Text, ListView2.Items(e.Index).Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                If rst_tipos_sms.EOF = True Then
                                    'guardar Tipo Alerta
                                    comando_sql("insert into sms_msj_tag_gprs_tipo(tag,id_sms,tipo) values (?,?,?)", Me.Label1.Text, ListView1.FocusedItem.Text, ListView2.Items(e.Index).Text).Execute()
                                End If
                                rst_tipos_sms.Close()

                            Else
                                If Me.ListView2.Items(e.Index).Checked = True Then
                                    'Eliminar Tipo Alerta
                                    comando_sql("delete from sms_msj_tag_gprs_tipo where id_sms = ? and tag = ? and tipo = ?", ListView1.FocusedItem.Text, Me.Label1.Text, ListView2.Items(e.Index).Text).Execute()
                                End If
                            End If

                        End If
                    End If


                End If
            End If
            ' Resetting here is why actualiza_lv2 sets the flag again before every check it makes.
            val_check = 0

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Shows the stored provider and the linked types for the newly selected number. When the
    ''' selection is cleared, SelectedItems is empty and nothing is reloaded.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If Me.ListView1.Items.Count > 0 Then
            If Me.ListView1.SelectedItems.Count > 0 Then
                'buscar el puerto de salida

                Dim rs_sms_puerto As New ADODB.Recordset
                ' The id is passed through CLng before being placed into the SQL text, so a
                ' non-numeric first column would raise an error here.
                rs_sms_puerto.Open("select * from sms_msj_tag_gprs_conf where  id = " & CLng(ListView1.FocusedItem.Text), dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

                If Not rs_sms_puerto.EOF Then
                    ' A puerto outside 1–7 matches no button, and the radio buttons stay as they
                    ' were.
                    If rs_sms_puerto.Fields("puerto").Value = 1 Then
                        Me.RadioButton1.Checked = True
                    ElseIf rs_sms_puerto.Fields("puerto").Value = 2 Then
                        Me.RadioButton2.Checked = True
                    ElseIf rs_sms_puerto.Fields("puerto").Value = 3 Then
                        Me.RadioButton3.Checked = True
                    ElseIf rs_sms_puerto.Fields("puerto").Value = 4 Then
                        Me.RadioButton4.Checked = True
                    ElseIf rs_sms_puerto.Fields("puerto").Value = 5 Then
                        Me.RadioButton5.Checked = True
                    ElseIf rs_sms_puerto.Fields("puerto").Value = 6 Then
                        Me.RadioButton6.Checked = True
                    ElseIf rs_sms_puerto.Fields("puerto").Value = 7 Then
                        Me.RadioButton7.Checked = True
                    End If
                End If
                rs_sms_puerto.Close()
                rs_sms_puerto = Nothing
                'buscar los tipos de sms que existe ese numero
                actualiza_lv2(Me.Label1.Text, CLng(ListView1.FocusedItem.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds ListView2 from the focused number and Label1. It adds one item for every row of
    ''' tipos, in name order. For each type, Requery rewinds the linked-type recordset, which is
    ''' then scanned completely, so the work grows with types times links. For example, with types
    ''' A, B and C and one link to B, only B is checked.
    ''' </summary>
    Private Sub actualiza_lv2(ByVal cuenta As String, ByVal id_sms As Long)
        Try
            rst_tipos_sms = New ADODB.Recordset
            rst_tipos_sms.Open(comando_sql("select * from sms_msj_tag_gprs_tipo where id_sms = ? and tag = ?", ListView1.FocusedItem.Text, Me.Label1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            ' The list is cleared only after the link query has opened. If that query fails, the
            ' old items stay on screen and the catch block shows the error.
            Me.ListView2.Items.Clear()

            rst_tipos = New ADODB.Recordset
            rst_tipos.Open("select * from tipos order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Do While Not rst_tipos.EOF
                With ListView2.Items.Add(rst_tipos.Fields("nombre").Value.ToString)
                End With
                rst_tipos_sms.Requery()
                Do While Not rst_tipos_sms.EOF
                    ' Matching is an exact comparison between the stored tipo text and the type
                    ' name.
                    If rst_tipos_sms.Fields("tipo").Value.ToString = rst_tipos.Fields("nombre").Value.ToString Then
                        ' The flag must be set before Checked changes, because the assignment
                        ' raises ItemCheck right away.
                        val_check = 1
                        ListView2.Items(ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_sms.MoveNext()
                Loop

                rst_tipos.MoveNext()
            Loop
            rst_tipos.Close()
            rst_tipos_sms.Close()
            ' Cleared at the end so the user's later clicks are saved.
            val_check = 0
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Closes the form, which raises FormClosed below.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Drops the form's recordset references when the window closes.
    ''' </summary>
    Private Sub frm_sms_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rst_sms = Nothing
        rst_tipos = Nothing
        rst_tipos_sms = Nothing
    End Sub

    Private Sub frm_sms_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Runs lengua.lgj_frm_sms_tag_gprs, then clears all seven provider buttons so no provider is
    ''' preselected.
    ''' </summary>
    Private Sub frm_sms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lengua.lgj_frm_sms_tag_gprs()

        Me.RadioButton1.Checked = False
        Me.RadioButton2.Checked = False
        Me.RadioButton3.Checked = False
        Me.RadioButton4.Checked = False
        Me.RadioButton5.Checked = False
        Me.RadioButton6.Checked = False
        Me.RadioButton7.Checked = False
    End Sub
    ''' <summary>
    ''' The text passes through valida_textbox on every change, which also covers pasted input that
    ''' the KeyPress filter does not see.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Me.TextBox1.Text = valida_textbox(Me.TextBox1.Text)
    End Sub
    ''' <summary>
    ''' Same post-change filtering for the reference box.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Me.TextBox2.Text = valida_textbox(Me.TextBox2.Text)
    End Sub
End Class
