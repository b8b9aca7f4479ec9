''' <summary>
''' Edits, for one group, the list of phone numbers that receive messages and the message types each
''' number is linked to, all stored through ADO on the shared connection dbs. A caller passes the
''' group code and name to cargar_sms, which fills the number list. Picking a number loads its
''' service choice and rebuilds the type list, with the types already linked to it ticked. Adding,
''' deleting and ticking write straight to whats_msj_group_conf and whats_msj_group_tipo with
''' parameterised commands built by comando_sql. The val_check field lets the type-list loader tick
''' items without those ticks being written back.
''' </summary>
Public Class frm_whats_group
    Dim lengua As New lenguaje ' variable para propiedades de idioma de la interface
    ''' <summary>
    ''' 0 means an ItemCheck comes from the user; actualiza_lv2 sets it to 1 just before each tick
    ''' it makes itself, and the ItemCheck handler puts it back to 0.
    ''' </summary>
    Dim val_check As Integer = 0 'variable para cargar los tipos del sms
    Dim rst_sms As New ADODB.Recordset ' recordset de tabla sms
    Dim rst_tipos As New ADODB.Recordset ' recordset para determinar los tipos
    ''' <summary>
    ''' Shared by ListView2_ItemCheck and actualiza_lv2, each of which replaces it with a new
    ''' Recordset before opening it.
    ''' </summary>
    Dim rst_tipos_whats As New ADODB.Recordset ' recordset para determinar los tipos whatsapp por número 

    ' arma un comando con parámetros de texto sobre la conexión
    Private Function comando_sql(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        ' Each value binds, in order, to the next ? placeholder in the SQL, and Nothing is sent as
        ' an empty string.
        For Each valor As String In valores
            If valor Is Nothing Then valor = ""
            ' Size is the text length but never below 1, so "abc" gets 3 and an empty value gets
            ' 1, keeping a zero-size parameter off the command.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(valor.Length, 1), valor))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Label1 keeps the group code, and every later query and insert reads it back, so this must
    ''' run before the buttons or lists are used; the type list is emptied because no number is
    ''' selected yet.
    ''' </summary>
    Friend Sub cargar_sms(ByVal grupo As String, ByVal nom_grupo As String)
        Label1.Text = grupo
        Label2.Text = nom_grupo
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        actualiza_lv1(grupo)
    End Sub

    Private Sub actualiza_lv1(ByVal grupo As String)
        rst_sms = New ADODB.Recordset
        ListView1.Items.Clear()
        ' The rows are read forward once; columns become id, number and, only when referencia is
        ' neither null nor empty, the reference.
        rst_sms.Open(comando_sql("select * from whats_msj_group_conf where grupo = ?", grupo), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Do While Not rst_sms.EOF
            Dim fila As ListViewItem
            ' The item text holds the row id, which Button2, the selection handler and the type
            ' links use as the key of the number.
            fila = ListView1.Items.Add(rst_sms.Fields("id").Value.ToString)
            fila.SubItems.Add(1).Text = rst_sms.Fields("num_sms").Value.ToString
            If Not IsDBNull(rst_sms.Fields("referencia").Value) Then
                If rst_sms.Fields("referencia").Value.ToString <> "" Then
                    fila.SubItems.Add(2).Text = rst_sms.Fields("referencia").Value.ToString
                End If
            End If
            fila = Nothing
            rst_sms.MoveNext()
        Loop
        rst_sms.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Checks run in order: empty number, no service chosen, then duplicate; each failure
            ' shows a message in the interface language and leaves without writing.
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Phone Number for Messaging", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ingrese el Número de Teléfono para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If


            If Not RadioButton1.Checked And Not RadioButton2.Checked Then
                If idioma = "English" Then
                    MsgBox("Select Service for Messaging", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Elija el Servicio para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If


            If ListView1.Items.Count > 0 Then ' comprueba si existe ya el número
                Dim i As Integer
                For i = 0 To ListView1.Items.Count - 1
                    ' Compares with the number column exactly as typed, so "123" and "123 " count
                    ' as different numbers.
                    If TextBox1.Text = ListView1.Items(i).SubItems(1).Text Then
                        If idioma = "English" Then
                            MsgBox("Number already is Entered", MsgBoxStyle.Critical, "Error")
                        Else
                            MsgBox("El Número Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                        End If
                        Exit Sub
                    End If
                Next
            End If


            ' The radio states are stored as the text "True" or "False", which
            ' ListView1_SelectedIndexChanged later turns back into Checked values.
            comando_sql("Insert into whats_msj_group_conf(grupo,num_sms,referencia,send_telegram,send_whatsapp)values(?,?,?,?,?)", Label1.Text, TextBox1.Text, TextBox2.Text, RadioButton1.Checked.ToString, RadioButton2.Checked.ToString).Execute()
            TextBox1.Text = ""
            TextBox2.Text = ""
            RadioButton1.Checked = False
            RadioButton2.Checked = False

            ' Reloading shows the new row with the id the database gave it.
            actualiza_lv1(Label1.Text)



        Catch ex As Exception
            ' Any database or ADO error is only shown; the inputs keep their values and nothing is
            ' retried.
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.Items.Count > 0 Then ' posee sms para excluir
            If ListView1.SelectedItems.Count > 0 Then
                ' The number row is removed first, then its type links, matched on the group and
                ' the id held in the focused item's text.
                comando_sql("delete from whats_msj_group_conf where id = ? and grupo = ? and num_sms = ?", ListView1.FocusedItem.Text, Label1.Text, ListView1.FocusedItem.SubItems(1).Text).Execute()
                comando_sql("delete from whats_msj_group_tipo where grupo = ? and id_sms = ?", Label1.Text, ListView1.FocusedItem.Text).Execute()
                actualiza_lv1(Label1.Text)
                ' The type list showed the links of the removed number, so it is emptied rather
                ' than left showing them.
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
    ''' Digits, control keys such as Backspace and separators such as space are let through; letters
    ''' and other symbols reach the last branch and are dropped by setting Handled.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        'acepta solo números para el número de sms
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not (e.KeyChar = "'") Then
                e.Handled = True
            ElseIf e.Handled = Not (e.KeyChar = Chr(34)) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as for the number, but letters are allowed too, for the free-text reference.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        'acepta solo numeros letras y caracteres de puntuacion en observaciones
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not (e.KeyChar = "'") Then
                e.Handled = True
            ElseIf e.Handled = Not (e.KeyChar = Chr(34)) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the new state is applied, so Checked False here means the user is
    ''' ticking the item and True means unticking it.
    ''' </summary>
    Private Sub ListView2_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try
            If val_check = 0 Then ' es click del usuario no actualización
                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        If ListView2.Items.Count > 0 Then

                            If ListView2.Items(e.Index).Checked = False Then ' cliqueo en marcar caracteristica que isnerta
                                rst_tipos_whats = New ADODB.Recordset
                                ' The link is looked up first so that a tick never inserts a
                                ' second row for the same number, group and type.
                                rst_tipos_whats.Open(comando_sql("select * from whats_msj_group_tipo where id_sms = ? and grupo = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                If rst_tipos_whats.EOF Then

                                    comando_sql("insert into whats_msj_group_tipo(grupo,id_sms,tipo) values (?,?,?)", Label1.Text, ListView1.FocusedItem.Text, ListView2.Items(e.Index).Text).Execute()

                                End If
                                rst_tipos_whats.Close()

                            Else ' cliqueo en desmarcar caracteristica que elimina
                                If ListView2.Items(e.Index).Checked = True Then
                                    comando_sql("delete from whats_msj_group_tipo where id_sms = ? and grupo = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text).Execute()

                                End If
                            End If

                        End If
                    End If
                End If
            End If
            ' Reset on every call, so a flag set for one programmatic tick is used up by that
            ' tick's event.
            val_check = 0 ' vuelve a valor inicial de carga
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Also fires when the selection is cleared or moves, so it can run more than once per click;
    ''' each run reloads the service and type choices of the focused number.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            Dim rst As New ADODB.Recordset
            rst.Open(comando_sql("select * from whats_msj_group_conf where id = ? and grupo = ?", ListView1.FocusedItem.Text, Label1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Not rst.EOF Then
                If Not IsDBNull(rst.Fields("send_telegram").Value) Then
                    If rst.Fields("send_telegram").Value.ToString <> "" Then
                        ' The stored "True"/"False" text is converted to Boolean on assignment; a
                        ' null or empty field leaves the radio button as it was.
                        RadioButton1.Checked = rst.Fields("send_telegram").Value.ToString
                    End If

                End If

                If Not IsDBNull(rst.Fields("send_whatsapp").Value) Then
                    If rst.Fields("send_whatsapp").Value.ToString <> "" Then
                        RadioButton2.Checked = rst.Fields("send_whatsapp").Value.ToString
                    End If
                End If
            End If
            rst.Close()
            rst = Nothing
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then

                    actualiza_lv2(Label1.Text, ListView1.FocusedItem.Text)
                End If
            End If
        Catch ex As Exception
            ' Without a loaded number the type list is emptied, so no tick is kept for another one.
            ListView2.Items.Clear()
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Queries with the focused item's id and the group in Label1, so a number must be focused when
    ''' this runs.
    ''' </summary>
    Private Sub actualiza_lv2(ByVal cuenta As String, ByVal id_sms As Long)
        Try

            rst_tipos_whats = New ADODB.Recordset
            rst_tipos_whats.Open(comando_sql("select * from whats_msj_group_tipo where id_sms = ? and grupo = ?", ListView1.FocusedItem.Text, Label1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)


            ListView2.Items.Clear()
            rst_tipos = New ADODB.Recordset
            ' All types are listed by name, each added unticked.
            rst_tipos.Open("select * from tipos order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Do While Not rst_tipos.EOF

                Dim lv_item As ListViewItem
                lv_item = ListView2.Items.Add(rst_tipos.Fields("nombre").Value.ToString)
                lv_item = Nothing

                ' Requery rewinds the linked-types set for every type, so 3 types with 2 links
                ' give 3 requeries and 6 name comparisons; a type is ticked when its name equals a
                ' stored tipo.
                rst_tipos_whats.Requery()
                Do While Not rst_tipos_whats.EOF
                    If rst_tipos_whats.Fields("tipo").Value.ToString = rst_tipos.Fields("nombre").Value.ToString Then
                        ' Set right before the tick so the ItemCheck it raises skips the database
                        ' write.
                        val_check = 1
                        ListView2.Items.Item(ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_whats.MoveNext()
                Loop
                rst_tipos.MoveNext()
            Loop
            rst_tipos.Close()

            rst_tipos_whats.Close()
            ' Cleared in case a tick raised no ItemCheck and left the flag at 1.
            val_check = 0

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frm_sms_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only clears the field references; each recordset is closed by the method that opened it.
        rst_sms = Nothing
        rst_tipos = Nothing
        rst_tipos_whats = Nothing
    End Sub

    Private Sub frm_sms_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub frm_sms_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the interface texts for the chosen language when the form loads.
        lengua.lgj_frm_whats_group()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Every change, including pasted text that KeyPress does not see, is passed through
        ' valida_textbox.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub
End Class
