''' <summary>
''' Edits, for one device tag, the alert recipients stored in whats_msj_tag_gprs_conf and the event
''' types each one receives in whats_msj_tag_gprs_tipo. A caller must run cargar_sms first, because
''' it puts the tag into Label1 and every later query and write reads the tag from there. Picking a
''' row in ListView1 loads its service flag into the radio buttons and rebuilds ListView2 from the
''' tipos table, ticking the types already stored. Ticking or unticking an entry then inserts or
''' deletes one tipo row straight away. All SQL goes through crear_comando on the shared connection
''' dbs, and val_check keeps the check handler from writing while the list is being rebuilt in code.
''' </summary>
Public Class frm_whats_tag_gprs
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Set to 1 by actualiza_lv2 just before it ticks an item in code, so ListView2_ItemCheck skips
    ''' the database write; the handler puts it back to 0 after every event.
    ''' </summary>
    Dim val_check As Integer = 0
    Dim rst_sms As New ADODB.Recordset
    ''' <summary>
    ''' rst_tipos holds every type while ListView2 is rebuilt; rst_tipos_whats holds the types
    ''' stored for the selected number and is reopened by both actualiza_lv2 and
    ''' ListView2_ItemCheck.
    ''' </summary>
    Dim rst_tipos As New ADODB.Recordset
    Dim rst_tipos_whats As New ADODB.Recordset

    ''' <summary>
    ''' Values bind to the ? markers in the order given, all as Unicode text, so callers pass ids
    ''' and booleans as strings too.
    ''' </summary>
    Private Function crear_comando(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            ' The size is never below 1, so an empty string, such as an empty reference, still
            ' gets a valid parameter length.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(valor)), valor))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Label1 becomes the tag used by every later query, and ListView2 stays empty until a number
    ''' is picked.
    ''' </summary>
    Friend Sub cargar_sms(ByVal tag_gprs As String, ByVal nom_tag_gprs As String)
        Label1.Text = tag_gprs
        Label2.Text = nom_tag_gprs
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        actualiza_lv1(tag_gprs)
    End Sub
    ''' <summary>
    ''' Rebuilds ListView1 from the numbers stored for the tag, one row per record: the id as item
    ''' text, then the number, then the reference.
    ''' </summary>
    Private Sub actualiza_lv1(ByVal tag_gprs As String)
        rst_sms = New ADODB.Recordset
        ListView1.Items.Clear()
        rst_sms.Open(crear_comando("select * from whats_msj_tag_gprs_conf where  tag = ?", tag_gprs), Type.Missing, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        While Not rst_sms.EOF

            Dim item As ListViewItem = ListView1.Items.Add(rst_sms.Fields("id").Value.ToString)
            ' The argument 1 only creates the subitem and its text is replaced at once, so column
            ' 1 holds the number that Button1 and Button2 compare against.
            item.SubItems.Add(1).Text = rst_sms.Fields("num_sms").Value.ToString
            ' Rows with a null or empty reference get no third subitem, so SubItems(2) exists only
            ' when a reference was stored.
            If IsDBNull(rst_sms.Fields("referencia").Value) = False _
            AndAlso rst_sms.Fields("referencia").Value.ToString <> "" Then

                item.SubItems.Add(2).Text = rst_sms.Fields("referencia").Value.ToString
            End If

            item = Nothing
            rst_sms.MoveNext()
        End While
        rst_sms.Close()
    End Sub

    ''' <summary>
    ''' Checks run in order: a number is present, one service is chosen, and the number is not
    ''' already in ListView1. Any failure shows a message in the language set by idioma and stores
    ''' nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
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
            Dim i As Integer
            If ListView1.Items.Count > 0 Then
                For i = 0 To ListView1.Items.Count - 1
                    ' Exact text match against this tag's list only; for example "555 1234" and
                    ' "5551234" count as different numbers.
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
            ' The booleans go in as their ToString text, "True" or "False", which
            ' ListView1_SelectedIndexChanged turns back with CBool. The radio buttons share one
            ' group, so one flag is True and the other False.
            crear_comando("Insert into whats_msj_tag_gprs_conf(tag,num_sms,referencia,send_telegram,send_whatsapp)values(?,?,?,?,?)", Label1.Text, TextBox1.Text _
                        , TextBox2.Text, RadioButton1.Checked.ToString, RadioButton2.Checked.ToString).Execute()
            TextBox1.Text = ""
            TextBox2.Text = ""
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            ' Reloading shows the new row with the id the database assigned.
            actualiza_lv1(Label1.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Works on the focused row of ListView1; it needs at least one row and a selection, otherwise
    ''' it only shows a message.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' Removes the number row first, then every type row for that id under this tag, so
                ' no type rows remain for the deleted id.
                crear_comando("delete from whats_msj_tag_gprs_conf where   id = ? and tag = ? and num_sms = ?", ListView1.FocusedItem.Text, Label1.Text, ListView1.FocusedItem.SubItems(1).Text).Execute()
                crear_comando("delete from whats_msj_tag_gprs_tipo where tag = ? and id_sms = ?", Label1.Text, ListView1.FocusedItem.Text).Execute()
                actualiza_lv1(Label1.Text)
                ' With the number gone nothing is selected, so the type list is emptied instead of
                ' reloaded.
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
    ''' Allows digits, control keys such as Backspace, separators such as space, and punctuation
    ''' except the single and double quote; letters and symbols such as + are dropped.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If Char.IsDigit(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) = True Then
            ' KeyPress arrives with Handled False, so False Xor the test equals the test itself:
            ' typing ' gives True and the key is dropped, while - falls to the Else branch and is
            ' kept.
            If e.Handled = True Xor e.KeyChar = "'" Then
                e.Handled = True
            ElseIf e.Handled = True Xor e.KeyChar = """"c Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same filter as TextBox1_KeyPress, but letters are allowed too.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) = True Then
            If e.Handled = True Xor e.KeyChar = "'" Then
                e.Handled = True
            ElseIf e.Handled = True Xor e.KeyChar = """"c Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the box changes, so Checked still shows the old state: False means
    ''' the user is ticking the type and a row is added, True means unticking and the row is
    ''' removed.
    ''' </summary>
    Private Sub ListView2_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try
            ' Skips writes while actualiza_lv2 ticks items in code. Because val_check is reset at
            ' the end, actualiza_lv2 must set it again before each tick.
            If val_check = 0 Then
                ' Without a selected number nothing is written, even though the tick still changes
                ' on screen.
                If ListView1.Items.Count > 0 _
                AndAlso ListView1.SelectedItems.Count > 0 Then
                    If ListView2.Items.Count > 0 Then
                        If ListView2.Items(e.Index).Checked = False Then

                            rst_tipos_whats = New ADODB.Recordset
                            rst_tipos_whats.Open(crear_comando("select * from whats_msj_tag_gprs_tipo where id_sms = ? and tag = ? and tipo = ?", ListView1.FocusedItem.Text, _
                                                Label1.Text, ListView2.Items(e.Index).Text), Type.Missing, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                            ' Inserts only when no matching row exists, so repeated ticks leave at
                            ' most one row per id, tag and type.
                            If rst_tipos_whats.EOF Then
                                crear_comando("insert into whats_msj_tag_gprs_tipo(tag,id_sms,tipo) values (?,?,?)", Label1.Text, ListView1.FocusedItem.Text, ListView2.Items(e.Index).Text).Execute()
                            End If
                            rst_tipos_whats.Close()
                        ElseIf ListView2.Items(e.Index).Checked = True Then
                            crear_comando("delete from whats_msj_tag_gprs_tipo where id_sms = ? and tag = ? and tipo = ?", ListView1.FocusedItem.Text, _
                                               Label1.Text, ListView2.Items(e.Index).Text).Execute()
                        End If
                    End If

                End If
            End If
            val_check = 0
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Also fires when the selection is cleared. Any exception is dropped without a message, so a
    ''' failed load leaves the previous radio and list state in place.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            Dim rst_conf_sms As New ADODB.Recordset
            rst_conf_sms.Open(crear_comando("select * from whats_msj_tag_gprs_conf where id = ? and tag = ?", ListView1.FocusedItem.Text, _
                                        Label1.Text), Type.Missing, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rst_conf_sms.EOF Then
                If IsDBNull(rst_conf_sms.Fields("send_telegram").Value) = False _
                AndAlso rst_conf_sms.Fields("send_telegram").Value.ToString <> "" Then
                    ' The stored text "True" or "False" converts back with CBool; a null or empty
                    ' field leaves the radio button unchanged.
                    RadioButton1.Checked = CBool(rst_conf_sms.Fields("send_telegram").Value.ToString)

                End If

                If IsDBNull(rst_conf_sms.Fields("send_whatsapp").Value) = False _
                AndAlso rst_conf_sms.Fields("send_whatsapp").Value.ToString <> "" Then
                    RadioButton2.Checked = CBool(rst_conf_sms.Fields("send_whatsapp").Value.ToString)

                End If
            End If
            rst_conf_sms.Close()
            rst_conf_sms = Nothing
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ' Rebuilds the type list only when a row is actually selected.
                    actualiza_lv2(CLng(ListView1.FocusedItem.Text))
                End If
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Lists every type from tipos in name order and ticks those stored for the focused number.
    ''' With types A, B and C and only B stored, the loop adds A unticked, B ticked and C unticked.
    ''' </summary>
    Private Sub actualiza_lv2(ByVal id_sms As Int64)
        Try
            rst_tipos_whats = New ADODB.Recordset
            ' The query keys on the focused item's text and the tag in Label1.
            rst_tipos_whats.Open(crear_comando("select * from whats_msj_tag_gprs_tipo where id_sms = ? and tag = ?", ListView1.FocusedItem.Text, _
                                            Label1.Text), Type.Missing, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ListView2.Items.Clear()
            rst_tipos = New ADODB.Recordset
            rst_tipos.Open("select * from tipos order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            While Not rst_tipos.EOF
                ListView2.Items.Add(rst_tipos.Fields("nombre").Value.ToString)
                ' Requery reruns the stored-type query, so each type is compared against all
                ' stored rows from the start; the work grows with the number of types times the
                ' stored rows.
                rst_tipos_whats.Requery()
                While Not rst_tipos_whats.EOF
                    If rst_tipos_whats.Fields("tipo").Value.ToString = rst_tipos.Fields("nombre").Value.ToString Then
                        ' Set before every tick because the ItemCheck handler resets it to 0 after
                        ' each event.
                        val_check = 1
                        ListView2.Items(ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_whats.MoveNext()
                End While
                rst_tipos.MoveNext()
            End While
            rst_tipos.Close()
            rst_tipos_whats.Close()
            ' Cleared again in case no item was ticked, so the user's later ticks are written.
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
    ''' Only releases the references; the methods that open these recordsets also close them.
    ''' </summary>
    Private Sub frm_sms_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        rst_sms = Nothing
        rst_tipos = Nothing
        rst_tipos_whats = Nothing
    End Sub

    Private Sub frm_sms_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    ''' <summary>
    ''' Runs the lenguaje helper's routine for this form once, when the form loads.
    ''' </summary>
    Private Sub frm_sms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_whats_tag_gprs()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Assigning the returned text raises TextChanged again whenever it differs, so the
        ' valida_textbox result must settle for the handler to stop.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub
End Class
