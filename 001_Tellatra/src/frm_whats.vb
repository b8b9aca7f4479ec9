Imports ADODB
Public Class frm_whats
    ''' <summary>
    ''' Set to 1 by actualiza_lv2 while it ticks rows in code, so that ListView2_ItemCheck writes
    ''' nothing to the database during that fill. At 0, every tick or untick by the operator is
    ''' saved at once.
    ''' </summary>
    Dim val_check As Integer = 0
    ''' <summary>
    ''' Its lgj_frm_whats is called once, on Load.
    ''' </summary>
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Holds the numbers of the current account. actualiza_lv1 replaces it with a new Recordset on
    ''' every refresh, and FormClosed releases it.
    ''' </summary>
    Private rst_sms As New ADODB.Recordset
    Private rst_tipos As New ADODB.Recordset
    Private rst_tipos_whats As New ADODB.Recordset
    ''' <summary>
    ''' Entry point for the screen; call it before any button is used. Label1 keeps the account
    ''' code, which every query and insert below reads back as cuenta. Label2 only shows the account
    ''' name.
    ''' </summary>
    Friend Sub cargar_sms(ByVal cuenta As String, ByVal nom_cuenta As String)
        Label1.Text = cuenta
        Label2.Text = nom_cuenta
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        actualiza_lv1(cuenta)
    End Sub
    ''' <summary>
    ''' Builds a parameterised command on the shared connection dbs. Each value becomes a varchar
    ''' input parameter, in the same order as the ? marks. The size is the text length with a floor
    ''' of 1: an empty reference gets size 1 instead of 0, and "5551234" gets 7. Booleans arrive as
    ''' the strings "True" and "False".
    ''' </summary>
    Private Function comando_sql(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(valor)), valor))
        Next
        Return cmd
    End Function
    Private Sub actualiza_lv1(ByVal cuenta As String)
        rst_sms = New Recordset
        ListView1.Items.Clear()
        ' Cursor type 2 is adOpenDynamic and lock type 1 is adLockReadOnly, and every Open in this
        ' form uses the same pair.
        rst_sms.Open(comando_sql("select * from whats_msj_conf where cuenta = ?", cuenta), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Do While rst_sms.EOF = False
            ' Column 0 keeps the row id, which Button2 and the type links use as id_sms.
            Dim sbit As ListViewItem = ListView1.Items.Add(rst_sms.Fields("id").Value.ToString)
            sbit.SubItems.Add(1).Text = rst_sms.Fields("num_sms").Value.ToString
            ' The reference subitem is added only when the field is neither null nor empty, so
            ' such rows have just two columns. Only SubItems(1) is read back elsewhere.
            If IsDBNull(rst_sms.Fields("referencia").Value) = False Then
                If rst_sms.Fields("referencia").Value.ToString <> "" Then
                    sbit.SubItems.Add(2).Text = rst_sms.Fields("referencia").Value.ToString
                End If
            End If
            sbit = Nothing
            rst_sms.MoveNext()
        Loop
        rst_sms.Close()
    End Sub
    ''' <summary>
    ''' Checks run in order: a number must be entered, a service must be chosen, and the number must
    ''' not already be listed. Only after all three pass is the row inserted, the inputs cleared and
    ''' the list reloaded.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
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
                    If ListView1.Items.Count > 0 Then
                        For i As Integer = 0 To ListView1.Items.Count - 1
                            ' The duplicate test is an exact text match on the Número column, so
                            ' "555 1234" and "5551234" count as different numbers.
                            If TextBox1.Text = ListView1.Items(i).SubItems.Item(1).Text Then
                                If idioma = "English" Then
                                    MsgBox("Number already is Entered", MsgBoxStyle.Critical, "Error")
                                Else
                                    MsgBox("El Número Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                                End If
                                Exit Sub
                            End If
                        Next
                    End If
                    ' The two radio states are stored as "True" or "False".
                    ' ListView1_SelectedIndexChanged turns them back into booleans with CBool.
                    ' Both radio buttons sit in GroupBox1, so at most one of them is stored as
                    ' True.
                    comando_sql("Insert into whats_msj_conf(cuenta,num_sms,referencia,send_telegram,send_whatsapp)values(?,?,?,?,?)", Label1.Text, TextBox1.Text, TextBox2.Text, RadioButton1.Checked.ToString, RadioButton2.Checked.ToString).Execute()
                    TextBox1.Text = ""
                    TextBox2.Text = ""
                    RadioButton1.Checked = False
                    RadioButton2.Checked = False
                    actualiza_lv1(Label1.Text)
                End If
            End If
        Catch ex As Exception
            ' Any database error is only shown, and the inputs keep what the operator typed.
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Removes the focused number, then all of its type links, then reloads ListView1. ListView2 is
    ''' emptied because no number is selected any more.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' The delete matches id, account and number together, so a row whose number
                ' differs from the shown text is left in place.
                comando_sql("delete from whats_msj_conf where id = ? and cuenta = ? and num_sms = ?", ListView1.FocusedItem.Text, Label1.Text, ListView1.FocusedItem.SubItems(1).Text).Execute()
                comando_sql("delete from whats_msj_tipo where cuenta = ? and id_sms = ?", Label1.Text, ListView1.FocusedItem.Text).Execute()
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

    ''' <summary>
    ''' Lets through digits, control keys such as Backspace, separators such as space, and
    ''' punctuation other than the apostrophe and double quote. For example, "-" and "(" pass. "+"
    ''' is a math symbol, not punctuation, so it falls to the last branch and is blocked, like
    ''' letters.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' e.Handled is still False here, so the comparison holds only when the key is an
            ' apostrophe, and that key is then blocked. The next branch does the same for the
            ' double quote.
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
    ''' Same filter as TextBox1_KeyPress, except that letters are also allowed; the designer limits
    ''' this box to 100 characters.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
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
    ''' ItemCheck fires before Checked changes. Checked = False therefore means the row is being
    ''' ticked, and a link is inserted unless the select finds one already. Checked = True means it
    ''' is being unticked, and the link is deleted. Types are linked by their name text.
    ''' </summary>
    Private Sub ListView2_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try
            If val_check = 0 Then
                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        If ListView2.Items.Count > 0 Then
                            If ListView2.Items(e.Index).Checked = False Then
                                rst_tipos_whats = New Recordset
                                rst_tipos_whats.Open(comando_sql("select * from whats_msj_tipo where id_sms = ? and cuenta = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                If rst_tipos_whats.EOF = True Then
                                    comando_sql("insert into whats_msj_tipo(cuenta,id_sms,tipo) values (?,?,?)", Label1.Text, ListView1.FocusedItem.Text, ListView2.Items(e.Index).Text).Execute()
                                End If
                                rst_tipos_whats.Close()
                            Else
                                If ListView2.Items(e.Index).Checked = True Then
                                    comando_sql("delete from whats_msj_tipo where id_sms = ? and cuenta = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text).Execute()
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Sets each radio button from the stored flags, then lists the types for the focused number. A
    ''' null or empty flag leaves that button as it was. Errors here are cleared without any
    ''' message.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            Dim rst_conf As New Recordset
            rst_conf.Open(comando_sql("select * from whats_msj_conf where id = ? and cuenta = ?", ListView1.FocusedItem.Text, Label1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If rst_conf.EOF = False Then
                If IsDBNull(rst_conf.Fields("send_telegram").Value) = False Then
                    If rst_conf.Fields("send_telegram").Value.ToString <> "" Then
                        RadioButton1.Checked = CBool(rst_conf.Fields("send_telegram").Value.ToString)
                    End If
                End If
                If IsDBNull(rst_conf.Fields("send_whatsapp").Value) = False Then
                    If rst_conf.Fields("send_whatsapp").Value.ToString <> "" Then
                        RadioButton2.Checked = CBool(rst_conf.Fields("send_whatsapp").Value.ToString)
                    End If
                End If
            End If
            rst_conf.Close()
            rst_conf = Nothing
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    actualiza_lv2(Label1.Text, ListView1.FocusedItem.Text)
                End If
            End If
        Catch ex As Exception
            ListView2.Items.Clear()
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the focused number's links once, then adds every type by name. For each type it
    ''' rescans all links and ticks the row on a name match. With 3 types and 2 links, that is 3
    ''' requeries and 6 comparisons.
    ''' </summary>
    Private Sub actualiza_lv2(ByVal cuenta As String, ByVal id_sms As Long)
        Try
            rst_tipos_whats = New Recordset
            rst_tipos_whats.Open(comando_sql("select * from whats_msj_tipo where id_sms = ? and cuenta = ?", ListView1.FocusedItem.Text, Label1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            ListView2.Items.Clear()
            rst_tipos = New Recordset
            rst_tipos.Open("select * from tipos order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Do While rst_tipos.EOF = False
                ListView2.Items.Add(rst_tipos.Fields("nombre").Value.ToString)
                ' Requery runs the query again and starts from the first record; without it, the
                ' inner loop would be at EOF after the first type.
                rst_tipos_whats.Requery()
                Do While rst_tipos_whats.EOF = False
                    If rst_tipos_whats.Fields("tipo").Value.ToString = rst_tipos.Fields("nombre").Value.ToString Then
                        ' Raised before Checked is set, so that the ItemCheck this causes skips
                        ' its insert. It is lowered again once the whole list is built.
                        val_check = 1
                        ListView2.Items(ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_whats.MoveNext()
                Loop
                rst_tipos.MoveNext()
            Loop
            rst_tipos.Close()
            rst_tipos_whats.Close()
            val_check = 0
        Catch ex As Exception
            val_check = 0
            If rst_tipos.State <> ObjectStateEnum.adStateClosed Then rst_tipos.Close()
            If rst_tipos_whats.State <> ObjectStateEnum.adStateClosed Then rst_tipos_whats.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub


    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Drops the three shared recordsets when the form closes.
    ''' </summary>
    Private Sub frm_sms_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rst_sms = Nothing
        rst_tipos = Nothing
        rst_tipos_whats = Nothing
    End Sub

    Private Sub frm_sms_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frm_sms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lengua.lgj_frm_whats()
    End Sub

    ''' <summary>
    ''' The text that valida_textbox returns replaces the box content on every change, including the
    ''' clears done in Button1_Click.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub
End Class
