' Manages, for one GPRS tag, the phone numbers that receive its messages and the message types
' each number gets. cargar_sms takes the tag and loads its numbers from whats_msj_tag_gprs_conf
' into ListView1. Selecting a row restores that number's Telegram/WhatsApp choice into the radio
' buttons and fills ListView2 with every row of tipos, checking those linked to the number in
' whats_msj_tag_gprs_tipo. Checking or unchecking a type in ListView2 writes or deletes its link
' at once. Label1 holds the current tag that every query filters on, and val_check lets
' actualiza_lv2 check boxes without the check handler writing to the database.
Imports ADODB

Public Class frm_whats_tag_gprs

    Dim lengua As New lenguaje
    ''' <summary>
    ''' Set to 1 by actualiza_lv2 just before it checks a box from stored data, so that
    ''' ListView2_ItemCheck skips that event; the handler resets it to 0 after every event.
    ''' </summary>
    Dim val_check As Integer = 0
    ''' <summary>
    ''' Each of these recordsets is replaced with a new instance before it is opened, and the
    ''' references are dropped when the form closes.
    ''' </summary>
    Dim rst_sms As New ADODB.Recordset
    Dim rst_tipos As New ADODB.Recordset
    Dim rst_tipos_whats As New ADODB.Recordset

    ' cargar_sms()
    ' Sub que permite Cargar los tag segun el Numero de Tag
    Friend Sub cargar_sms(ByVal tag_gprs As String, ByVal nom_tag_gprs As String)
        Label1.Text = tag_gprs
        Label2.Text = nom_tag_gprs

        ListView1.Items.Clear()
        ListView2.Items.Clear()

        actualiza_lv1(tag_gprs)
    End Sub

    'Crea un comando con parámetros sobre la conexión
    Private Function crear_comando(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            If valor Is Nothing Then valor = ""
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, valor.Length), valor))
        Next
        Return cmd
    End Function

    'Actualiza Listview1
    Private Sub actualiza_lv1(ByVal tag_gprs As String)
        Dim item As ListViewItem

        rst_sms = New ADODB.Recordset
        ListView1.Items.Clear()
        ' The connection comes from the command, so the second argument is left missing; 2 and 1
        ' open a dynamic, read-only cursor. Column 0 holds the row id, which the delete, selection
        ' and type queries later read back as the number's key.
        rst_sms.Open(crear_comando("select * from whats_msj_tag_gprs_conf where  tag = ?", tag_gprs), Type.Missing, 2, 1)
        Do While rst_sms.EOF <> True
            item = ListView1.Items.Add(rst_sms.Fields("id").Value.ToString)
            ' SubItems.Add(1) creates a subitem with the text "1", which is then overwritten, so
            ' subitem 1 of each row holds num_sms; Button1's duplicate check and Button2's delete
            ' read the number from there.
            item.SubItems.Add(1).Text = rst_sms.Fields("num_sms").Value.ToString
            ' The reference is shown only when it is present and non-empty; otherwise the row has
            ' no subitem 2.
            If IsDBNull(rst_sms.Fields("referencia").Value) = False Then
                If rst_sms.Fields("referencia").Value.ToString <> "" Then
                    item.SubItems.Add(2).Text = rst_sms.Fields("referencia").Value.ToString
                End If
            End If
            item = Nothing
            rst_sms.MoveNext()
        Loop
        rst_sms.Close()
    End Sub


    'Evento para Ingresar Registros
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Checks run in order: a number is required, then a service radio button, then the number
        ' must not already be listed. Each failure shows a message in the current language and
        ' stops without writing anything.
        Try
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Phone Number for Messaging", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ingrese el Número de Teléfono para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                End If
            Else
                If RadioButton1.Checked = False And RadioButton2.Checked = False Then
                    If idioma = "English" Then
                        MsgBox("Select Service for Messaging", MsgBoxStyle.Critical, "Error")
                    Else
                        MsgBox("Elija el Servicio para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                    End If
                Else
                    ' Only the rows loaded for the current tag are compared, so the same number
                    ' can still exist under other tags.
                    If ListView1.Items.Count > 0 Then
                        For i = 0 To ListView1.Items.Count - 1
                            If TextBox1.Text = ListView1.Items.Item(i).SubItems(1).Text Then
                                If idioma = "English" Then
                                    MsgBox("Number already is Entered", MsgBoxStyle.Critical, "Error")
                                Else
                                    MsgBox("El Número Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                                End If
                                Exit Sub
                            End If
                        Next
                    End If

                    ' The checked states are stored as the strings "True" or "False", which
                    ' ListView1_SelectedIndexChanged later turns back into radio button states.
                    crear_comando("Insert into whats_msj_tag_gprs_conf(tag,num_sms,referencia,send_telegram,send_whatsapp)values(?,?,?,?,?)", Label1.Text, TextBox1.Text, TextBox2.Text, RadioButton1.Checked.ToString(), RadioButton2.Checked.ToString).Execute()

                    TextBox1.Text = ""
                    TextBox2.Text = ""
                    RadioButton1.Checked = False
                    RadioButton2.Checked = False
                    ' Reloading ListView1 makes the new row appear with the id the database
                    ' assigned to it.
                    actualiza_lv1(Label1.Text)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    'Evento para Eliminar Registros
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' Removes the focused number first and then its type links, so no links remain for
                ' an id that is no longer listed. ListView2 is cleared because its checks belonged
                ' to the deleted number.
                crear_comando("delete from whats_msj_tag_gprs_conf where   id = ? and tag = ? and num_sms = ?", ListView1.FocusedItem.Text, Label1.Text, ListView1.FocusedItem.SubItems.Item(1).Text).Execute()
                crear_comando("delete from whats_msj_tag_gprs_tipo where tag = ? and id_sms = ?", Label1.Text, ListView1.FocusedItem.Text).Execute()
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

    'Solo Numeros Telefono
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Accepts digits, control keys such as Backspace, separators such as space, and
        ' punctuation other than the two quote characters. Anything else, including letters and
        ' '+', is discarded by setting Handled.
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) = True Then
            ' Handled is still False at this point, so this test is true exactly when the key is
            ' an apostrophe, and the next one exactly when it is a double quote. Both are blocked,
            ' while punctuation such as '-' or '(' passes.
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


    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress

        ' Applies the same filter as TextBox1 but also accepts letters, so the reference can hold
        ' names; apostrophes and double quotes are still blocked.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) = True Then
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


    ' ListView2_ItemCheck()
    ' Al momento de Hacer Check se debe ingresar registro en relacion al SMS Seleccionado
    Private Sub ListView2_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try
            ' Skips database writes while actualiza_lv2 is checking boxes from stored data.
            If val_check = 0 Then
                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        If ListView2.Items.Count > 0 Then
                            ' ItemCheck fires before the box changes, so Checked still shows the
                            ' old state. False means the user is checking the type, which inserts
                            ' a link; True means unchecking, which deletes it.
                            If ListView2.Items.Item(e.Index).Checked = False Then
                                rst_tipos_whats = New Recordset
                                rst_tipos_whats.Open(crear_comando("select * from whats_msj_tag_gprs_tipo where id_sms = ? and tag = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text), Type.Missing, 2, 1)
                                ' The insert runs only when no link exists yet for this number,
                                ' tag and type, so repeated checks never create a duplicate row.
                                If rst_tipos_whats.EOF = True Then
                                    crear_comando("insert into whats_msj_tag_gprs_tipo(tag,id_sms,tipo) values (?,?,?)", Label1.Text, ListView1.FocusedItem.Text, ListView2.Items(e.Index).Text).Execute()
                                End If
                                rst_tipos_whats.Close()
                            ElseIf ListView2.Items.Item(e.Index).Checked = True Then
                                crear_comando("delete from whats_msj_tag_gprs_tipo where id_sms = ? and tag = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text).Execute()
                            End If
                        End If
                    End If
                End If
            End If
            ' Cleared after every event, so only the single programmatic check that set it is
            ' skipped.
            val_check = 0
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    'ListView1_SelectedIndexChanged()
    ' Al hacer click en la Lista Superior se debe Actualizar la Segunda Lista Para mantener relacion con Registro Seleccionado
    ' Cargar los Datos del Registro en sus respectivos TextBox
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim rst As ADODB.Recordset
        Try

            ' Reads the selected number's row by id and tag and sets each radio button from its
            ' stored "True"/"False" string; a null or empty value leaves that button unchanged.
            rst = New Recordset
            rst.Open(crear_comando("select * from whats_msj_tag_gprs_conf where id = ? and tag = ?", ListView1.FocusedItem.Text, Label1.Text), Type.Missing, 2, 1)
            If rst.EOF = False Then
                If IsDBNull(rst.Fields("send_telegram").Value) = False Then
                    If rst.Fields("send_telegram").Value.ToString <> "" Then
                        RadioButton1.Checked = rst.Fields("send_telegram").Value.ToString
                    End If
                End If
                If IsDBNull(rst.Fields("send_whatsapp").Value) = False Then
                    If rst.Fields("send_whatsapp").Value.ToString <> "" Then
                        RadioButton2.Checked = rst.Fields("send_whatsapp").Value.ToString
                    End If
                End If
            End If
            rst.Close()
            rst = Nothing
            ' ListView2 is refreshed only while a row is actually selected.
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    actualiza_lv2(ListView1.FocusedItem.Text)
                End If
            End If
        Catch ex As Exception
            ' Errors here are cleared without any message, unlike in the other handlers.
            Err.Clear()
        End Try
    End Sub

    'Sub Encargado de Actualizar La segunda Lista Según el Tipo de Check
    Private Sub actualiza_lv2(ByVal id_sms As Long)
        Try

            rst_tipos_whats = New Recordset
            ' Opens the focused number's links for the current tag once; this recordset is rewound
            ' and scanned again for every type below.
            rst_tipos_whats.Open(crear_comando("select * from whats_msj_tag_gprs_tipo where id_sms = ? and tag = ?", ListView1.FocusedItem.Text, Label1.Text), Type.Missing, 2, 1)
            ListView2.Items.Clear()

            rst_tipos = New Recordset
            rst_tipos.Open("select * from tipos order by nombre asc", dbs, 2, 1)
            Do While rst_tipos.EOF <> True
                Dim item As ListViewItem
                item = ListView2.Items.Add(rst_tipos.Fields("nombre").Value.ToString)
                item = Nothing
                ' Requery reruns the link query so the scan starts from the first link for each
                ' type; without it, the inner loop would already be at EOF after the first type.
                ' For example, types A, B and C with a single link to B leave A unchecked, B
                ' checked and C unchecked.
                rst_tipos_whats.Requery()

                Do While rst_tipos_whats.EOF <> True
                    If rst_tipos_whats.Fields("tipo").Value.ToString = rst_tipos.Fields("nombre").Value.ToString Then
                        ' Raised just before the check, so ListView2_ItemCheck ignores the event
                        ' instead of writing a link that already exists.
                        val_check = 1
                        ListView2.Items.Item(ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_whats.MoveNext()
                Loop

                rst_tipos.MoveNext()
            Loop
            rst_tipos.Close()
            rst_tipos_whats.Close()

            ' Reset after the loop so that later user clicks are written to the database.
            val_check = 0
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frm_sms_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rst_sms = Nothing
        rst_tipos = Nothing
        rst_tipos_whats = Nothing
    End Sub


    Private Sub frm_sms_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub frm_sms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_whats_tag_gprs()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Each change replaces the text with whatever valida_textbox returns for it.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub


End Class
