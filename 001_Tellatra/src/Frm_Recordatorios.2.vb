''' <summary>
''' Keeps the reminders of the account open in frm_client: it lists, adds, edits and deletes rows of
''' the recordatorio table, writing an audit entry after each change. Load copies the account into
''' Label5 and Label6, creates the table if needed, opens the shared recordset and fills the list.
''' Each write goes through comando_sql and is followed by actualiza_lv1, which requeries and
''' rebuilds the ListView. Each row keeps indice as its text and start date, end date and message as
''' subitems 1 to 3. Selecting a row loads those values into the pickers and TextBox1, and F7 in the
''' text box runs a Word spelling check.
''' </summary>
Public Class Frm_Recordatorios

    ''' <summary>
    ''' Opened once on the whole table in Load, requeried and filtered by actualiza_lv1, and closed
    ''' in FormClosed.
    ''' </summary>
    Dim rst_recordatorio As New ADODB.Recordset
    Dim lengua As New lenguaje

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            Dim dia1 As String
            Dim dia2 As String

            ' Runs before the message check, so a reversed range is reported even when the message
            ' is empty.
            If DateTimePicker1.Value > DateTimePicker2.Value Then
                If idioma = "English" Then
                    MsgBox("The Date Range is Wrong")
                Else
                    MsgBox("El intervalo de Fechas es Incorrecto")
                End If

                Exit Sub
            End If

            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Message", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Ingrese el Mensaje", MsgBoxStyle.Exclamation)
                End If

                Exit Sub
            Else
                ' Dates are kept as short-date text, the same form that the list shows, so the
                ' text comparison below can match them.
                dia1 = FormatDateTime(DateTimePicker1.Value, DateFormat.ShortDate)
                dia2 = FormatDateTime(DateTimePicker2.Value, DateFormat.ShortDate)

                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        ' A selected row is updated only if both picker dates still equal its
                        ' stored dates. If either date has changed, the code falls through to the
                        ' insert, so the reminder is added as a new row and the selected one is
                        ' left as it was.
                        If ListView1.FocusedItem.SubItems(1).Text = dia1 And ListView1.FocusedItem.SubItems(2).Text = dia2 Then

                            ' The match is by account and indice, so only the focused reminder
                            ' gets the new message.
                            comando_sql("update recordatorio set mensaje = ? where cuenta_mst = ? and indice = ?", TextBox1.Text, Label5.Text, CInt(ListView1.FocusedItem.Text)).Execute()

                            actualiza_lv1()
                            If idioma = "English" Then
                                hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "ADD / EDIT REMINDER", hora_mon + " - " + operador_trn + " - Automatic Registration System", Frmmon.Label3.Text + " - " + Frmmon.Label4.Text)
                            Else
                                hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "AGREGA / MODIFICA RECORDATORIO", hora_mon + " - " + operador_trn + " - Registro Automático del Sistema", Frmmon.Label3.Text + " - " + Frmmon.Label4.Text)
                            End If
                            ' Resets both pickers to the session date fecha_mon and clears the
                            ' message, ready for the next entry.
                            DateTimePicker1.Value = CDate(FormatDateTime(fecha_mon, DateFormat.ShortDate))
                            DateTimePicker2.Value = CDate(FormatDateTime(fecha_mon, DateFormat.ShortDate))
                            TextBox1.Text = ""
                            Exit Sub

                        End If

                    End If
                End If

                ' indice is left out because the serial column numbers new rows. The account key
                ' and name come from Label5 and Label6, which Load filled.
                comando_sql("insert into recordatorio (cuenta_mst,nom_cuenta,fecha_ini,fecha_fin,mensaje) VALUES (?,?,?,?,?)", Label5.Text, Label6.Text, dia1, dia2, TextBox1.Text).Execute()

                actualiza_lv1()

                ' The update path writes its own audit entry and exits earlier.
                If idioma = "English" Then
                    hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "ADD / EDIT REMINDER", hora_mon + " - " + operador_trn + " - Automatic Registration System", Frmmon.Label3.Text + " - " + Frmmon.Label4.Text)
                Else
                    hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "AGREGA / MODIFICA RECORDATORIO", hora_mon + " - " + operador_trn + " - Registro Automático del Sistema", Frmmon.Label3.Text + " - " + Frmmon.Label4.Text)
                End If


                DateTimePicker1.Value = CDate(fecha_mon)
                DateTimePicker2.Value = CDate(fecha_mon)
                TextBox1.Text = ""
            End If

        Catch ex As Exception
            ' Any failure in SQL, refresh or audit is only shown. Steps already done are not
            ' undone, and the editors keep their values.
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim salt As String
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then

                    If idioma = "English" Then
                        ' The MsgBoxResult is stored as text in salt and converted back for the
                        ' comparison below.
                        salt = MsgBox("Want to Delete the Record?", MsgBoxStyle.YesNo, "Remove")
                    Else
                        salt = MsgBox("Desea Eliminar el Registro?", MsgBoxStyle.YesNo, "Eliminar")
                    End If

                    If salt = MsgBoxResult.Yes Then

                        ' The row is found by account and the indice shown as the focused item's
                        ' text. That is the same key that the update uses.
                        comando_sql("DELETE from recordatorio where cuenta_mst = ? and indice = ?", Label5.Text, CInt(ListView1.FocusedItem.Text)).Execute()

                        actualiza_lv1()


                        If idioma = "English" Then
                            hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "REMOVE REMINDER", hora_mon + " - " + operador_trn + " - Automatic Registration System", Frmmon.Label3.Text + " - " + Frmmon.Label4.Text)
                        Else
                            hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "ELIMINA RECORDATORIO", hora_mon + " - " + operador_trn + " - Registro Automático del Sistema", Frmmon.Label3.Text + " - " + Frmmon.Label4.Text)
                        End If

                        DateTimePicker1.Value = CDate(fecha_mon)
                        DateTimePicker2.Value = CDate(fecha_mon)
                        TextBox1.Text = ""

                    End If
                Else
                    If idioma = "English" Then
                        MsgBox("Select the Register to Remove", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("Seleccione el Registro a Eliminar", MsgBoxStyle.Exclamation)
                    End If

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Frm_Recordatorios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' State 0 means the recordset is closed, so Close is called only when it is open.
        If rst_recordatorio.State > 0 Then
            rst_recordatorio.Close()
        End If
        rst_recordatorio = Nothing
    End Sub

    Private Sub Frm_Recordatorios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Called outside the Try, so an error here is not caught by this handler.
        lengua.lgj_frm_recordatprios()
        Try

            TextBox1.Text = ""
            rst_recordatorio = New ADODB.Recordset
            ' Label5 holds the account key used by the list filter and by every insert, update and
            ' delete. Label6 holds the account name stored with new rows.
            Label5.Text = frm_client.Label1.Text
            Label6.Text = frm_client.TextBox1.Text

            ListView1.Items.Clear()

            DateTimePicker1.Value = CDate(fecha_mon)
            DateTimePicker2.Value = CDate(fecha_mon)

            TextBox1.Text = ""


            ' Start and end dates are VARCHAR, so they are stored and compared as text. indice is
            ' a serial column that gives each row its number.
            dbs.Execute("CREATE TABLE if not exists recordatorio (cuenta_mst  VARCHAR(255)  NULL,nom_cuenta  VARCHAR(255)  NULL,fecha_ini  VARCHAR(255)  NULL,indice  serial,fecha_fin  VARCHAR(255)  NULL,mensaje  TEXT  NULL)")

            ' A dynamic, optimistic recordset over the whole table. actualiza_lv1 narrows it with
            ' a filter each time it runs.
            rst_recordatorio.Open("select * from recordatorio", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            actualiza_lv1()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try


    End Sub

    Private Sub actualiza_lv1()
        Try
            Dim dia2 As String
            Dim dia1 As String

            ListView1.Items.Clear()

            ' Requery picks up rows written through separate Command objects, which this recordset
            ' would not otherwise show.
            rst_recordatorio.Requery()


            ' Shows only the current account's rows. The filter is cleared at the end of the loop
            ' so it does not carry over.
            rst_recordatorio.Filter = "cuenta_mst = '" + Label5.Text + "'"

            While Not rst_recordatorio.EOF

                dia1 = rst_recordatorio.Fields("fecha_ini").Value.ToString
                dia2 = rst_recordatorio.Fields("fecha_fin").Value.ToString
                ' The item text is indice, which Button1 and Button2 read back through
                ' CInt(FocusedItem.Text).
                Dim li_RecordatorioA As ListViewItem = ListView1.Items.Add(rst_recordatorio.Fields("indice").Value.ToString)

                ' The number passed to Add becomes the subitem's first text and is replaced at
                ' once. The subitems end up at positions 1, 2 and 3, the indexes read elsewhere.
                li_RecordatorioA.SubItems.Add(1).Text = dia1
                li_RecordatorioA.SubItems.Add(2).Text = dia2
                li_RecordatorioA.SubItems.Add(3).Text = rst_recordatorio.Fields("mensaje").Value.ToString
                li_RecordatorioA = Nothing

                rst_recordatorio.MoveNext()
            End While

            rst_recordatorio.Filter = ""

            ' Clears any selection left after the rebuild, so a later Button1 click does not treat
            ' a stale focus as an edit.
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ListView1.SelectedItems.Clear()
                End If


            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Builds an ADODB command whose positional ? placeholders are bound in the order of valores,
    ''' and leaves running it to the caller. Integers are bound as adInteger. Every other value is
    ''' turned into a string and bound as adVarChar with a size equal to its length, but at least 1,
    ''' so "Hola" has size 4 and "" has size 1.
    ''' </summary>
    Private Function comando_sql(ByVal sql As String, ByVal ParamArray valores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As Object In valores
            If TypeOf valor Is Integer Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, valor))
            Else
                Dim texto As String = CStr(valor)
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(texto)), texto))
            End If
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Copies the focused row into the editors. The short-date text in subitems 1 and 2 is turned
    ''' back into Date values when assigned to the pickers.
    ''' </summary>
    Private Sub ListView1_ItemSelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                DateTimePicker1.Value = ListView1.FocusedItem.SubItems(1).Text
                DateTimePicker2.Value = ListView1.FocusedItem.SubItems(2).Text
                TextBox1.Text = ListView1.FocusedItem.SubItems(3).Text
            End If
        End If
    End Sub


    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        ' Set to Nothing once the check succeeds, so the Finally block quits Word only when an
        ' error left it running.
        Dim objWr As Object = Nothing


        Try
            Select Case e.KeyCode
                ' Word is late-bound through CreateObject. The text is inserted into a new blank
                ' document, checked with the spelling dialog, then read back through a document
                ' variable.
                Case Keys.F7
                    ' Crea una intancia de la Aplicacion Word 
                    objWr = CreateObject("Word.Application")

                    'Servirá para crear documentos en blanco
                    objWr.WordBasic.FileNew()

                    'Manda el texto del value a word
                    objWr.WordBasic.Insert(TextBox1.Text)

                    'Hace la revisión gramatical del texto
                    objWr.WordBasic.ToolsSpelling()

                    'Selecciona todo el Texto
                    objWr.WordBasic.EditSelectAll()

                    'Guarda la varible del texto en el value 
                    objWr.WordBasic.SetDocumentVar("MyVar", objWr.WordBasic.Selection)

                    objWr.Visible = False

                    'Obtiene el Valor de la Varible MyVar
                    Dim sText As String
                    Dim sCorregido As String

                    sText = CType(objWr.WordBasic.GetDocumentVar("MyVar"), String)

                    ' Drops the last character of the text read back from Word before it replaces
                    ' the text box contents.
                    sCorregido = Strings.Left(sText, Len(sText) - 1)

                    TextBox1.Text = sCorregido

                    ' The argument 0 closes the document without saving it.
                    objWr.Documents.Close(0)
                    objWr.Quit()

                    objWr = Nothing

                    TextBox1.Focus()


            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        Finally
            If objWr IsNot Nothing Then
                Try
                    objWr.Quit(0)
                Catch
                End Try
                objWr = Nothing
            End If
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Letters, digits, control keys such as Backspace, and separators such as space are let
        ' through. Characters in none of the checked groups are rejected at the final Else.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not (e.KeyChar = Chr(39)) Then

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

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Each change is passed through valida_textbox, and its result replaces the text box
        ' contents.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub
End Class
