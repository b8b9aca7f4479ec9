Imports ADODB
''' <summary>
''' Manages the alert phone numbers of the one group shown in Label1, stored in
''' whats_msj_group_conf, and each number's linked event types, stored in whats_msj_group_tipo. The
''' caller must first run cargar_sms, which sets Label1 and Label2 and fills ListView1; every later
''' query, insert and delete uses Label1.Text as the group key. Selecting a number in ListView1
''' loads its service radio buttons and rebuilds ListView2 from the tipos table, ticking the types
''' already linked. Ticking or unticking a type then writes straight to the database. All SQL goes
''' through crear_comando on the shared connection dbs, and val_check lets ListView2's check handler
''' tell its own code-made ticks from the user's.
''' </summary>
Public Class frm_whats_group
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Set to 1 by actualiza_lv2 just before it ticks a type in code. ListView2_ItemCheck sees the
    ''' 1, skips the database write and resets it to 0, so loading existing links never inserts them
    ''' again.
    ''' </summary>
    Dim val_check As Integer = 0
    ''' <summary>
    ''' These recordsets are replaced with a New instance each time they are opened, and released in
    ''' FormClosed.
    ''' </summary>
    Dim rst_sms As New ADODB.Recordset
    Dim rst_tipos As New ADODB.Recordset
    Dim rst_tipos_whats As New ADODB.Recordset

    ''' <summary>
    ''' Entry point for choosing the group: grupo becomes the key for all SQL on this form, while
    ''' nom_grupo is only displayed. ListView2 is emptied because no number is selected yet.
    ''' </summary>
    Friend Sub cargar_sms(grupo As String, nom_grupo As String)
        Label1.Text = grupo
        Label2.Text = nom_grupo
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        actualiza_lv1(grupo)

    End Sub

    ''' <summary>
    ''' Builds a parameterized command on dbs and binds each value in order to a ? placeholder as an
    ''' adVarChar input. Nothing becomes an empty string, and the size is at least 1, so a blank
    ''' value still binds: "" gets size 1 and "5551234" gets size 7.
    ''' </summary>
    Private Function crear_comando(sql As String, ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            If valor Is Nothing Then valor = ""
            cmd.Parameters.Append(cmd.CreateParameter(, DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(valor.Length, 1), valor))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Reloads ListView1 from the database. The id is the item text, num_sms is SubItems(1), and
    ''' referencia becomes SubItems(2) only when it is neither null nor empty, so such rows have no
    ''' third column. The save and delete handlers rely on this layout.
    ''' </summary>
    Private Sub actualiza_lv1(grupo As String)
        Dim item As ListViewItem
        rst_sms = New ADODB.Recordset
        ListView1.Items.Clear()
        rst_sms.Open(crear_comando("select * from whats_msj_group_conf where grupo = ?", grupo), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Do While rst_sms.EOF = False
            item = ListView1.Items.Add(rst_sms.Fields("id").Value.ToString)
            With item
                .SubItems.Add(1).Text = rst_sms.Fields("num_sms").Value.ToString
                If IsDBNull(rst_sms.Fields("referencia").Value) = True Then
                Else
                    If rst_sms.Fields("referencia").Value.ToString <> "" Then
                        .SubItems.Add(2).Text = rst_sms.Fields("referencia").Value.ToString
                    End If
                End If
            End With
            item = Nothing
            rst_sms.MoveNext()
        Loop
        rst_sms.Close()
    End Sub

    ''' <summary>
    ''' Saves a new number after three checks: a number is typed, a service is chosen, and the
    ''' number is not already listed.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Phone Number for Messaging", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ingrese el Número de Teléfono para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If
            If RadioButton1.Checked = False And RadioButton2.Checked = False Then
                If idioma = "English" Then
                    MsgBox("Select Service for Messaging", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Elija el Servicio para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If

            ' Compares only against the rows loaded in ListView1, as exact text, so "555 1234" and
            ' "5551234" count as different numbers.
            If ListView1.Items.Count > 0 Then
                For index As Integer = 0 To ListView1.Items.Count - 1
                    If TextBox1.Text = ListView1.Items(index).SubItems(1).Text Then
                        If idioma = "English" Then
                            MsgBox("Number already is Entered", MsgBoxStyle.Critical, "Error")
                        Else
                            MsgBox("El Número Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                        End If

                        Exit Sub
                    End If
                Next
            End If

            ' Both radio states are stored as the strings "True" or "False", which
            ' ListView1_SelectedIndexChanged converts back to Boolean. The new row's id comes from
            ' the database, so the list is reloaded to show it.
            crear_comando("Insert into whats_msj_group_conf(grupo,num_sms,referencia,send_telegram,send_whatsapp)values(?,?,?,?,?)", Label1.Text, TextBox1.Text, TextBox2.Text, RadioButton1.Checked.ToString, RadioButton2.Checked.ToString).Execute()
            TextBox1.Text = ""
            TextBox2.Text = ""
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            actualiza_lv1(Label1.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' Uses the focused item, and the id, group and number must all match. The number's
                ' type links are removed next, so no whats_msj_group_tipo rows remain for the
                ' deleted id.
                crear_comando("delete from whats_msj_group_conf where id = ? and grupo = ? and num_sms = ?", ListView1.FocusedItem.Text, Label1.Text, ListView1.FocusedItem.SubItems(1).Text).Execute()
                crear_comando("delete from whats_msj_group_tipo where grupo = ? and id_sms = ?", Label1.Text, ListView1.FocusedItem.Text).Execute()
                actualiza_lv1(Label1.Text)
                ' After the reload no number is selected, so the type list would belong to
                ' nothing.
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
    ''' Accepts digits, control keys such as Backspace, and separators such as space; letters and
    ''' symbols are dropped. For punctuation, e.Handled arrives False, so the first test is true
    ''' only for ' and the second only for ". Those two quote marks are blocked, while others such
    ''' as - or ( pass.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = (e.KeyChar <> "'") Then
                e.Handled = True
            ElseIf e.Handled = (e.KeyChar <> """") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as TextBox1, except that letters are also accepted, for the reference text.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = (e.KeyChar <> "'") Then
                e.Handled = True
            ElseIf e.Handled = (e.KeyChar <> """") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the box changes. Checked = False means the user is ticking it: the
    ''' link is inserted, after a lookup that avoids a duplicate row. Checked = True means unticking
    ''' it: the link is deleted. Without a selected number in ListView1, the tick changes only the
    ''' screen.
    ''' </summary>
    Private Sub ListView2_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try
            If val_check = 0 Then
                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        If ListView2.Items.Count > 0 Then
                            If ListView2.Items(e.Index).Checked = False Then
                                rst_tipos_whats = New ADODB.Recordset
                                rst_tipos_whats.Open(crear_comando("select * from whats_msj_group_tipo where id_sms = ? and grupo = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                                If rst_tipos_whats.EOF Then
                                    crear_comando("insert into whats_msj_group_tipo(grupo,id_sms,tipo) values (?,?,?)", Label1.Text, ListView1.FocusedItem.Text, ListView2.Items(e.Index).Text).Execute()
                                End If
                                rst_tipos_whats.Close()
                            ElseIf ListView2.Items(e.Index).Checked = True Then
                                crear_comando("delete from whats_msj_group_tipo where id_sms = ? and grupo = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text).Execute()
                            End If

                        End If
                    End If
                End If
            Else
                ' A tick made by actualiza_lv2: consume the flag and write nothing.
                val_check = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the service radio buttons from the stored strings, then rebuilds ListView2 for the
    ''' focused number. Null or empty flags leave a button as it was. On an error the radio buttons
    ''' and ListView2 are cleared, and a message is shown only while a number is selected.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            Dim rst As New ADODB.Recordset
            rst.Open(crear_comando("select * from whats_msj_group_conf where id = ? and grupo = ?", ListView1.FocusedItem.Text, Label1.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If rst.EOF = False Then
                If IsDBNull(rst.Fields("send_telegram").Value) = True Then
                Else
                    If rst.Fields("send_telegram").Value.ToString <> "" Then
                        ' Implicit String-to-Boolean conversion: "True" checks this button, which
                        ' unchecks the other radio button in the same group box.
                        RadioButton1.Checked = rst.Fields("send_telegram").Value.ToString
                    End If
                End If
                If IsDBNull(rst.Fields("send_whatsapp").Value) = True Then
                Else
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
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            ListView2.Items.Clear()
            If ListView1.SelectedItems.Count > 0 Then MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Lists every row of tipos by name and ticks those linked to the focused number. The link
    ''' recordset is requeried for each type so its scan restarts at the first row; the work
    ''' therefore grows with the number of types times the number of links.
    ''' </summary>
    Private Sub actualiza_lv2(ByVal cuenta As String, id_sms As Long)
        Try
            rst_tipos_whats = New ADODB.Recordset
            rst_tipos_whats.Open(crear_comando("select * from whats_msj_group_tipo where id_sms = ? and grupo = ?", ListView1.FocusedItem.Text, Label1.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ListView2.Items.Clear()
            rst_tipos = New ADODB.Recordset
            rst_tipos.Open("select * from tipos order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Do While rst_tipos.EOF = False
                ListView2.Items.Add(rst_tipos.Fields("nombre").Value.ToString)
                rst_tipos_whats.Requery()
                Do While rst_tipos_whats.EOF = False
                    If rst_tipos_whats.Fields("tipo").Value.ToString = rst_tipos.Fields("nombre").Value.ToString Then
                        ' Raised right before the tick so that ListView2_ItemCheck treats it as
                        ' loading, not as a user action.
                        val_check = 1
                        ListView2.Items(ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_whats.MoveNext()
                Loop
                rst_tipos.MoveNext()
            Loop
            rst_tipos.Close()
            rst_tipos_whats.Close()
            ' Cleared again in case a tick raised no ItemCheck and left the flag set.
            val_check = 0
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frm_sms_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Drops the form's recordset references once the window has closed.
        rst_sms = Nothing
        rst_tipos = Nothing
        rst_tipos_whats = Nothing
    End Sub

    Private Sub frm_sms_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frm_sms_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lengua.lgj_frm_whats_group()
    End Sub

    ''' <summary>
    ''' Also runs for pasted text, which the KeyPress filter never sees; the result of
    ''' valida_textbox replaces the whole text.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub
End Class
