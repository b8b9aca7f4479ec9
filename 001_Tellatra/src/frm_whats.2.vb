' Keeps, for one account, the list of phone numbers that receive messages and, for each number,
' the message types sent to it, storing them in the whats_msj_conf and whats_msj_tipo tables
' through ADODB. A caller first runs cargar_sms, which puts the account in Label1, and every later
' query and insert reads the account back from that label. Selecting a number in ListView1 loads
' its service radio buttons and rebuilds ListView2 from the tipos table, checking the types
' already stored. Checking or unchecking a type then writes straight to whats_msj_tipo. All
' parameterised SQL goes through nuevo_comando, and val_check keeps checks made by code from being
' written back.
Imports ADODB

Public Class frm_whats
    ''' <summary>
    ''' Set to 1 while actualiza_lv2 checks items in code, so ListView2_ItemCheck skips them, and
    ''' set back to 0 when that rebuild ends or fails.
    ''' </summary>
    Dim val_check As Integer = 0
    Dim lengua As New lenguaje
    Dim rst_sms As New Recordset
    Dim rst_tipos As New Recordset
    Dim rst_tipos_whats As New Recordset
    ''' <summary>
    ''' Values are appended in the order given and bind to the ? placeholders from left to right, so
    ''' callers must pass them in placeholder order. Math.Max keeps the declared size positive, so
    ''' an empty value with Len 0 is declared with size 1.
    ''' </summary>
    Private Function nuevo_comando(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(valor)), valor))
        Next
        Return cmd
    End Function
    ''' <summary>
    ''' Entry point for the form. ListView2 stays empty until a number is selected, because its
    ''' types depend on the chosen number's id.
    ''' </summary>
    Friend Sub cargar_sms(ByVal cuenta As String, ByVal nom_cuenta As String)
        Me.Label1.Text = cuenta
        Me.Label2.Text = nom_cuenta
        Me.ListView1.Items.Clear()
        Me.ListView2.Items.Clear()
        actualiza_lv1(cuenta)
    End Sub
    Private Sub actualiza_lv1(ByVal cuenta As String)
        Dim it As ListViewItem
        rst_sms = New Recordset
        Me.ListView1.Items.Clear()
        ' Cursor type 2 is adOpenDynamic and lock type 1 is adLockReadOnly. Column 0 holds id and
        ' column 1 holds num_sms. Column 2 is added only for a non-null, non-empty referencia, so
        ' some rows have just two columns.
        rst_sms.Open(nuevo_comando("select * from whats_msj_conf where cuenta = ?", cuenta), Type.Missing, 2, 1)
        While Not rst_sms.EOF
            it = Me.ListView1.Items.Add(rst_sms.Fields.Item("id").Value.ToString)
            it.SubItems.Add(1).Text = rst_sms.Fields.Item("num_sms").Value.ToString
            If Not IsDBNull(rst_sms.Fields.Item("referencia").Value) Then
                If rst_sms.Fields.Item("referencia").Value.ToString <> "" Then
                    it.SubItems.Add(2).Text = rst_sms.Fields.Item("referencia").Value.ToString
                End If
            End If
            it = Nothing
            rst_sms.MoveNext()
        End While
        rst_sms.Close()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' The checks run in order: number present, then a service chosen, then no duplicate.
            ' The first one that fails shows a message and stops before any insert.
            If Me.TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Phone Number for Messaging", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ingrese el Número de Teléfono para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If
            If Me.RadioButton1.Checked = False And Me.RadioButton2.Checked = False Then
                If idioma = "English" Then
                    MsgBox("Select Service for Messaging", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Elija el Servicio para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If
            ' This is an exact text match on column 1, so "5551234" and "555 1234" count as
            ' different numbers.
            If Me.ListView1.Items.Count > 0 Then
                For i As Integer = 0 To Me.ListView1.Items.Count - 1
                    If Me.TextBox1.Text = Me.ListView1.Items(i).SubItems(1).Text Then
                        If idioma = "English" Then
                            MsgBox("Number already is Entered", MsgBoxStyle.Critical, "Error")
                        Else
                            MsgBox("El Número Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                        End If
                        Exit Sub
                    End If
                Next
            End If
            ' The two services are stored as the text of Checked.ToString, "True" or "False".
            ' ListView1_SelectedIndexChanged reads that text back.
            nuevo_comando("Insert into whats_msj_conf(cuenta,num_sms,referencia,send_telegram,send_whatsapp)values(?,?,?,?,?)", Me.Label1.Text, Me.TextBox1.Text, Me.TextBox2.Text, Me.RadioButton1.Checked.ToString, Me.RadioButton2.Checked.ToString).Execute()
            Me.TextBox1.Text = ""
            Me.TextBox2.Text = ""
            Me.RadioButton1.Checked = False
            Me.RadioButton2.Checked = False
            ' The list is reloaded so the new row appears with the id assigned by the database.
            actualiza_lv1(Me.Label1.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Me.ListView1.Items.Count > 0 Then
            If Me.ListView1.SelectedItems.Count > 0 Then
                ' CLng turns the focused item's text into a number before it is joined into the
                ' SQL, for example "12" becomes 12. The configuration row is deleted first, then
                ' its type rows.
                nuevo_comando("delete from whats_msj_conf where id = " & CLng(Me.ListView1.FocusedItem.Text) & " and cuenta = ? and num_sms = ?", Me.Label1.Text, Me.ListView1.FocusedItem.SubItems(1).Text).Execute()
                nuevo_comando("delete from whats_msj_tipo where cuenta = ? and id_sms = ?", Me.Label1.Text, Me.ListView1.FocusedItem.Text).Execute()
                actualiza_lv1(Me.Label1.Text)
                ' The deleted number's types no longer exist, and no number is selected, so the
                ' type list is emptied.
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
    ''' Digits, control keys such as Backspace, and separators such as space are let through.
    ''' Letters and other symbols are blocked.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not (e.KeyChar = "'"c) Then
                e.Handled = True
            ElseIf e.Handled = Not (e.KeyChar = """"c) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as TextBox1, except that letters are also allowed.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not (e.KeyChar = "'"c) Then
                e.Handled = True
            ElseIf e.Handled = Not (e.KeyChar = """"c) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' ItemCheck fires before the new state is applied. So Checked = False means the item is being
    ''' checked, which inserts a row. Checked = True means it is being unchecked, which deletes the
    ''' matching row. The select before the insert keeps a second row for the same id, account and
    ''' type from being added.
    ''' </summary>
    Private Sub ListView2_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try
            If val_check = 0 Then
                If Me.ListView1.Items.Count > 0 Then
                    If Me.ListView1.SelectedItems.Count > 0 Then
                        If Me.ListView2.Items.Count > 0 Then
                            If Me.ListView2.Items(e.Index).Checked = False Then
                                rst_tipos_whats = New Recordset
                                rst_tipos_whats.Open(nuevo_comando("select * from whats_msj_tipo where id_sms = ? and cuenta = ? and tipo = ?", Me.ListView1.FocusedItem.Text, Me.Label1.Text, Me.ListView2.Items(e.Index).Text), Type.Missing, 2, 1)
                                If rst_tipos_whats.EOF Then
                                    nuevo_comando("insert into whats_msj_tipo(cuenta,id_sms,tipo) values (?,?,?)", Me.Label1.Text, Me.ListView1.FocusedItem.Text, Me.ListView2.Items(e.Index).Text).Execute()
                                End If
                                rst_tipos_whats.Close()
                            ElseIf Me.ListView2.Items(e.Index).Checked = True Then
                                nuevo_comando("delete from whats_msj_tipo where id_sms = ? and cuenta = ? and tipo = ?", Me.ListView1.FocusedItem.Text, Me.Label1.Text, Me.ListView2.Items(e.Index).Text).Execute()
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
    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' The number's id comes from FocusedItem, and the account comes from Label1.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        Dim rs As New Recordset
        Try
            rs = New Recordset
            rs.Open(nuevo_comando("select * from whats_msj_conf where id = ? and cuenta = ?", Me.ListView1.FocusedItem.Text, Me.Label1.Text), Type.Missing, 2, 1)
            If Not rs.EOF Then
                If Not IsDBNull(rs.Fields.Item("send_telegram").Value) Then
                    If rs.Fields.Item("send_telegram").Value.ToString <> "" Then
                        ' The stored text "True" or "False" converts to a Boolean on assignment. A
                        ' null or empty column leaves the radio button as it was.
                        Me.RadioButton1.Checked = rs.Fields.Item("send_telegram").Value.ToString
                    End If
                End If
                If Not IsDBNull(rs.Fields.Item("send_whatsapp").Value) Then
                    If rs.Fields.Item("send_whatsapp").Value.ToString <> "" Then
                        Me.RadioButton2.Checked = rs.Fields.Item("send_whatsapp").Value.ToString
                    End If
                End If
            End If
            rs.Close()
            rs = Nothing
            ' The type list is rebuilt only when an item is actually selected. Clicking empty
            ' space can fire this event with nothing selected.
            If Me.ListView1.Items.Count > 0 Then
                If Me.ListView1.SelectedItems.Count > 0 Then
                    actualiza_lv2(Me.Label1.Text, Me.ListView1.FocusedItem.Text)
                End If
            End If
        Catch ex As Exception
            ' Errors here are shown, and the previous number's data is cleared.
            MsgBox(ex.Message)
            Me.RadioButton1.Checked = False
            Me.RadioButton2.Checked = False
            Me.ListView2.Items.Clear()
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' For each row of tipos, ordered by nombre, this adds an item. It then rewinds the stored rows
    ''' with Requery and scans all of them, checking the newly added last item when a tipo equals
    ''' its nombre. For example, 5 types and 3 stored rows give 15 comparisons. The rows are
    ''' filtered by the focused item's text and Label1.
    ''' </summary>
    Private Sub actualiza_lv2(ByVal cuenta As String, ByVal id_sms As Long)
        Dim it As ListViewItem
        Try
            rst_tipos_whats = New Recordset
            rst_tipos_whats.Open(nuevo_comando("select * from whats_msj_tipo where id_sms = ? and cuenta = ?", Me.ListView1.FocusedItem.Text, Me.Label1.Text), Type.Missing, 2, 1)
            Me.ListView2.Items.Clear()
            rst_tipos = New Recordset
            rst_tipos.Open("select * from tipos order by nombre asc", dbs, 2, 1)
            Do Until rst_tipos.EOF
                it = Me.ListView2.Items.Add(rst_tipos.Fields.Item("nombre").Value.ToString)
                it = Nothing
                rst_tipos_whats.Requery()
                Do Until rst_tipos_whats.EOF
                    If rst_tipos_whats.Fields.Item("tipo").Value.ToString = rst_tipos.Fields.Item("nombre").Value.ToString Then
                        ' The flag is raised before Checked is set, because setting it raises
                        ' ItemCheck, which would otherwise insert the row again.
                        val_check = 1
                        Me.ListView2.Items(Me.ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_whats.MoveNext()
                Loop
                rst_tipos.MoveNext()
            Loop
            rst_tipos.Close()
            rst_tipos_whats.Close()
            ' The flag is cleared only after the whole list is built, so later checks made by the
            ' user are written to the database.
            val_check = 0
        Catch ex As Exception
            val_check = 0
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub frm_sms_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The form-level recordsets are released when the form closes. Each one was already closed
        ' after its last use.
        rst_sms = Nothing
        rst_tipos = Nothing
        rst_tipos_whats = Nothing
    End Sub

    Private Sub frm_sms_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    Private Sub frm_sms_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs the form's language setup when the form loads.
        lengua.lgj_frm_whats()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' The text is replaced by whatever valida_textbox returns for it, each time it changes.
        Me.TextBox1.Text = valida_textbox(Me.TextBox1.Text)
    End Sub
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Me.TextBox2.Text = valida_textbox(Me.TextBox2.Text)
    End Sub
End Class
