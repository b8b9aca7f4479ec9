Imports ADODB


Public Class Frm_Recordatorios
    ''' <summary>
    ''' Opened once in Load over the whole recordatorio table. actualiza_lv1 requeries and filters
    ''' it on each refresh, and FormClosed closes it, so every refresh depends on Load having opened
    ''' it first.
    ''' </summary>
    Dim rst_recordatorio As New Recordset
    ''' <summary>
    ''' Its only use is the lgj_frm_recordatprios call at the start of Load.
    ''' </summary>
    Dim lengua As New lenguaje

    ''' <summary>
    ''' Runs a parameterised statement on the shared connection dbs. Each value binds, in order, to
    ''' one ? placeholder as a Unicode string, so callers must pass exactly as many values as there
    ''' are placeholders, in the same order.
    ''' </summary>
    Private Sub ejecuta_sql(ByVal sql As String, ByVal ParamArray valores() As String)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            ' The size is the value's length with a floor of 1, so "abc" gets 3 and an empty
            ' string still gets 1 instead of 0.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(valor), 1), valor))
        Next
        cmd.Execute()
    End Sub

    ''' <summary>
    ''' Checks run first: a start date after the end date is rejected, then an empty message is
    ''' rejected. Whether the reminder is updated or inserted depends on the selected row's dates
    ''' matching the pickers.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If DateTimePicker1.Value > DateTimePicker2.Value Then
                If idioma = "English" Then
                    MsgBox("The Date Range is Wrong")
                Else
                    MsgBox("El intervalo de Fechas es Incorrecto")
                End If
            Else
                If TextBox1.Text = "" Then
                    If idioma = "English" Then
                        MsgBox("Enter the Message", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("Ingrese el Mensaje", MsgBoxStyle.Exclamation)
                    End If
                Else

                    ' Dates are kept as short-date text in the current culture, the same form
                    ' shown in the list and stored in the varchar columns, so the comparison and
                    ' the SQL match on text, not on dates.
                    Dim fecha_ini As String = FormatDateTime(DateTimePicker1.Value, DateFormat.ShortDate)
                    Dim fecha_fin As String = FormatDateTime(DateTimePicker2.Value, DateFormat.ShortDate)

                    ' This defaults to False, so with an empty list or no selection the click
                    ' always inserts.
                    Dim registro As Boolean
                    If ListView1.Items.Count > 0 Then
                        If ListView1.SelectedItems.Count > 0 Then
                            ' It is an edit only when the focused row's start and end texts both
                            ' equal the pickers. If the user changes the end date of a selected
                            ' reminder, the texts differ and a new reminder is inserted beside the
                            ' old one.
                            registro = ListView1.FocusedItem.SubItems(1).Text = fecha_ini And ListView1.FocusedItem.SubItems(2).Text = fecha_fin
                        End If
                    End If


                    ' The update matches on account and the focused row's indice, so only that
                    ' reminder gets the new message. This branch also writes an audit entry.
                    If registro = True Then
                        'si existe modifica
                        ejecuta_sql("update recordatorio set mensaje = ? where cuenta_mst = ? and indice = ?", TextBox1.Text, Label5.Text, ListView1.FocusedItem.Text)
                        actualiza_lv1()

                        If idioma = "English" Then
                            hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "ADD / EDIT REMINDER", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                        Else
                            hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "AGREGA / MODIFICA RECORDATORIO", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                        End If
                        ' After an edit the pickers go back to fecha_mon, passing through
                        ' short-date text that is converted back to a date.
                        DateTimePicker1.Value = FormatDateTime(fecha_mon, DateFormat.ShortDate)
                        DateTimePicker2.Value = FormatDateTime(fecha_mon, DateFormat.ShortDate)
                        TextBox1.Text = ""
                    Else
                        'sino existe lo ingresa
                        ejecuta_sql("insert into recordatorio (cuenta_mst,nom_cuenta,fecha_ini,fecha_fin,mensaje) VALUES (?,?,?,?,?)", Label5.Text, Label6.Text, fecha_ini, fecha_fin, TextBox1.Text)
                        ' The refresh comes before the audit and the reset so that the new row,
                        ' numbered by the database's serial indice, is listed.
                        actualiza_lv1()

                        If idioma = "English" Then
                            ' The audit values are read from controls on frm_client and Frmmon, so
                            ' what gets logged is whatever those forms show at this moment.
                            hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "ADD / EDIT REMINDER", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                        Else
                            hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "AGREGA / MODIFICA RECORDATORIO", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                        End If

                        DateTimePicker1.Value = fecha_mon
                        DateTimePicker2.Value = fecha_mon
                        TextBox1.Text = ""
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the focused row by its indice, limited to the current account, after a Yes/No
    ''' confirmation.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' With an empty list the click does nothing and shows no message.
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    Dim value_pass As String
                    If idioma = "English" Then
                        value_pass = MsgBox("Want to Delete the Record?", MsgBoxStyle.YesNo, "Remove")
                    Else
                        value_pass = MsgBox("Desea Eliminar el Registro?", MsgBoxStyle.YesNo, "Eliminar")
                    End If

                    ' Any other answer leaves the record as it is.
                    If value_pass = MsgBoxResult.Yes Then
                        ' The first column of each row holds indice, as written by actualiza_lv1.
                        ejecuta_sql("DELETE from recordatorio where cuenta_mst = ? and indice = ?", Label5.Text, ListView1.FocusedItem.Text)
                        actualiza_lv1()


                        If idioma = "English" Then
                            hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "REMOVE REMINDER", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                        Else
                            hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "ELIMINA RECORDATORIO", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                        End If

                        DateTimePicker1.Value = fecha_mon
                        DateTimePicker2.Value = fecha_mon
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

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Frm_Recordatorios_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' State 0 means closed, so only an open recordset is closed here.
        If rst_recordatorio.State > 0 Then
            rst_recordatorio.Close()
        End If
        rst_recordatorio = Nothing
    End Sub

    Private Sub Frm_Recordatorios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This call sits outside the Try, so an error in it is not caught by this handler.
        lengua.lgj_frm_recordatprios()
        Try
            TextBox1.Text = ""
            rst_recordatorio = New Recordset

            ' Label5 holds the account number and is the key for every query, filter and audit on
            ' this form. Label6 only fills nom_cuenta on insert.
            Label5.Text = frm_client.Label1.Text
            Label6.Text = frm_client.TextBox1.Text

            ListView1.Items.Clear()

            DateTimePicker1.Value = fecha_mon
            DateTimePicker2.Value = fecha_mon

            TextBox1.Text = ""

            ' Creates the table on first use. indice is serial, so the database numbers each row,
            ' and that number is what Button2 deletes by.
            dbs.Execute("CREATE TABLE if not exists recordatorio (cuenta_mst  VARCHAR(255)  NULL,nom_cuenta  VARCHAR(255)  NULL,fecha_ini  VARCHAR(255)  NULL,indice  serial,fecha_fin  VARCHAR(255)  NULL,mensaje  TEXT  NULL)")
            ' The dynamic cursor covers every account's rows. actualiza_lv1 narrows it to this
            ' account on the client side.
            rst_recordatorio.Open("select * from recordatorio", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            actualiza_lv1()


        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try


    End Sub

    ''' <summary>
    ''' Rebuilds the list from the database. Requery picks up rows changed by ejecuta_sql, the
    ''' filter keeps the Label5 account, and each row becomes indice followed by start, end and
    ''' message subitems at positions 1 to 3. Button1_Click and ListView1_ItemSelectionChanged read
    ''' those subitems back.
    ''' </summary>
    Private Sub actualiza_lv1()
        Try
            Dim item As ListViewItem
            Dim fech_ini As String
            Dim fech_fin As String

            ListView1.Items.Clear()
            rst_recordatorio.Requery()
            rst_recordatorio.Filter = "cuenta_mst = '" & Label5.Text & "'"


            While rst_recordatorio.EOF = False

                fech_ini = rst_recordatorio.Fields("fecha_ini").Value.ToString
                fech_fin = rst_recordatorio.Fields("fecha_fin").Value.ToString

                item = ListView1.Items.Add(rst_recordatorio.Fields("indice").Value.ToString)
                ' The argument becomes the subitem's first text and is replaced at once. Position
                ' comes only from the order of the Add calls.
                item.SubItems.Add(1).Text = fech_ini
                item.SubItems.Add(2).Text = fech_fin
                item.SubItems.Add(3).Text = rst_recordatorio.Fields("mensaje").Value.ToString

                rst_recordatorio.MoveNext()
            End While

            ' Clearing the filter leaves the recordset unfiltered for the next Requery.
            rst_recordatorio.Filter = ""

            ' This leaves no row selected, so the next Agregar inserts until a row is picked
            ' again.
            If Me.ListView1.Items.Count > 0 Then
                If Me.ListView1.SelectedItems.Count > 0 Then
                    Me.ListView1.SelectedItems.Clear()
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the focused row into the editors. The date texts convert back to DateTime implicitly,
    ''' so they must be in the same culture format they were written in.
    ''' </summary>
    Private Sub ListView1_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                DateTimePicker1.Value = ListView1.FocusedItem.SubItems(1).Text
                DateTimePicker2.Value = ListView1.FocusedItem.SubItems(2).Text
                ' Setting the text raises TextChanged, so the stored message also passes through
                ' valida_textbox.
                TextBox1.Text = ListView1.FocusedItem.SubItems(3).Text
            End If
        End If
    End Sub


    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        Dim Var_word As Object = Nothing
        Dim word_spell As String

        Try
            If e.KeyCode = Keys.F7 Then
                Dim texto_word As String
                ' Word is driven by late-bound COM automation: the message goes into a new
                ' document, the spelling tool runs, and the document text is read back before Word
                ' is closed.
                Var_word = CreateObject("Word.Application")
                Var_word.WordBasic.FileNew()
                Var_word.WordBasic.Insert(TextBox1.Text)
                Var_word.WordBasic.ToolsSpelling() 'Abro Diccionario(Ctrl+F7)
                Var_word.WordBasic.EditSelectAll()
                Var_word.WordBasic.SetDocumentVar("MyVar", Var_word.WordBasic.Selection)
                Var_word.Visible = False
                texto_word = Var_word.WordBasic.GetDocumentVar("MyVar")
                word_spell = Strings.Left(texto_word, Len(texto_word) - 1)
                TextBox1.Text = word_spell
                Var_word.Documents.Close(0)
                Var_word.Quit()
                Var_word = Nothing 'vacio la variable

                TextBox1.Focus()
            End If

        Catch ex As Exception
            If Var_word IsNot Nothing Then
                Try
                    Var_word.Quit(0)
                Catch
                End Try
                Var_word = Nothing
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Letters, digits, control keys such as Backspace and separators such as the space pass
    ''' through. Characters that are none of these and not punctuation are blocked by setting
    ''' Handled.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            'Ahora revisamos el caracter presionado: comilla simple o comilla doble
            If e.Handled = Not e.KeyChar = Chr(39) Then
                e.Handled = True
            ElseIf e.Handled = Not e.KeyChar = Chr(34) Then
                e.Handled = True
            Else
                e.Handled = False
            End If

        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Every change, whether typed, pasted or set from code such as the list selection, is run
        ' through valida_textbox and written back.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub
End Class
