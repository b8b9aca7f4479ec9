Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports CrystalDecisions.ReportSource
Imports AxAXVLC
Imports RemotePhoneService

Partial Public Class frm_client
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads and edits one partition of the account shown in Label1. Picking a partition number
    ''' filters the shared recordset rst91 by account and number, then copies the matching row into
    ''' the text boxes, combo boxes, check boxes and interval picker, and calls tabla_call when a
    ''' call-group table is set. When no row matches, the user may start a blank partition instead.
    ''' Picking a city looks it up in rst81 and fills nine labels with police, fire and hospital
    ''' numbers. Key filters limit what can be typed, every text change passes through
    ''' valida_textbox, and menu items and buttons open other dialogs, most after being handed the
    ''' account and the TextBox1 text.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try
            'Rellenar los datos del Cliente  Partición
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False

            ' An empty partition number only shows a message; the filter reset further down still
            ' runs.
            If ComboBox3.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Choose the Partition Number")
                Else
                    MsgBox("Elija el Número de Partición")
                End If
            Else
                ' Stays False unless the load reaches its last step; an exception during the load
                ' is passed on to the outer Catch, which shows its message.
                Dim particion_encontrada As Boolean = False
                Try
                    ' Requery reloads the rows so changes saved since the last read are seen
                    ' before filtering.
                    rst91.Requery()
                    ' Single quotes are doubled so a value such as O'Neil keeps the filter string
                    ' well formed; account A1 and partition 2 give cuenta_mst = 'A1' and num_part
                    ' = '2'.
                    rst91.Filter = "cuenta_mst = '" & Label1.Text.Replace("'", "''") & "' and num_part = '" & ComboBox3.Text.Replace("'", "''") & "'"
                    ' With the filter applied, EOF straight away means no row exists for this
                    ' account and partition number.
                    If rst91.EOF = False Then
                        ComboBox4.Enabled = True
                        ComboBox5.Enabled = True
                        TextBox4.Text = rst91.Fields("particion").Value.ToString
                        ' The table name must be both non-null and non-empty before tabla_call
                        ' runs; otherwise the combo is blanked and no table is loaded.
                        If Not IsDBNull(rst91.Fields("tabla").Value) Then
                            If rst91.Fields("tabla").Value.ToString <> "" Then
                                ComboBox4.Text = rst91.Fields("tabla").Value.ToString
                                tabla_call()
                            Else
                                ComboBox4.Text = ""
                            End If
                        Else
                            ComboBox4.Text = ""
                        End If


                        TextBox5.Text = rst91.Fields("telefono1").Value.ToString
                        TextBox6.Text = rst91.Fields("telefono2").Value.ToString
                        TextBox7.Text = rst91.Fields("telefono3").Value.ToString

                        ' The check state comes from converting the column text to Boolean; text
                        ' that cannot be converted throws, skips the rest of the load and ends in
                        ' an error message.
                        CheckBox1.Checked = rst91.Fields("test").Value.ToString


                        ' Each optional column has its own Try, so a bad or missing value there is
                        ' dropped without stopping the remaining fields from loading.
                        Try
                            If Not IsDBNull(rst91.Fields("inactividad").Value) Then
                                ComboBox5.Text = rst91.Fields("inactividad").Value.ToString
                            Else
                                ComboBox5.Text = ""
                            End If
                        Catch ex As Exception
                            Err.Clear()
                        End Try
                        Try
                            If Not IsDBNull(rst91.Fields("sincronico").Value) Then
                                CheckBox2.Checked = rst91.Fields("sincronico").Value.ToString
                            End If
                        Catch ex As Exception
                            Err.Clear()
                        End Try
                        Try
                            If Not IsDBNull(rst91.Fields("llamada").Value) Then
                                CheckBox3.Checked = rst91.Fields("llamada").Value.ToString
                            End If
                        Catch ex As Exception
                            Err.Clear()
                        End Try
                        ' ctr_apertura must be non-null and non-empty, and its raw value is then
                        ' assigned to the check box through implicit conversion.
                        Try
                            If Not IsDBNull(rst91.Fields("ctr_apertura").Value) Then
                                If rst91.Fields("ctr_apertura").Value.ToString <> "" Then
                                    CheckBox4.Checked = rst91.Fields("ctr_apertura").Value
                                End If

                            End If
                        Catch ex As Exception
                            Err.Clear()
                        End Try
                        Try
                            ' The picker parses the text; if parsing fails, the exception is
                            ' cleared here and the picker keeps the time it already showed.
                            DateTimePicker1.Text = rst91.Fields("intervalo").Value.ToString
                        Catch ex As Exception
                            Err.Clear()
                        End Try
                        ' Reached only after every field above was copied, which marks the
                        ' partition as loaded.
                        particion_encontrada = True
                    End If
                Catch ex As Exception
                    Throw
                End Try

                If Not particion_encontrada Then
                    If idioma = "English" Then
                        borra = MsgBox("There is not Create a New Partition", MsgBoxStyle.YesNo, "Create Partition")
                    Else
                        borra = MsgBox("No Existe la Partición Crear una Nueva", MsgBoxStyle.YesNo, "Crear Partición")
                    End If

                    ' On Yes every field is blanked and the interval set to midnight so a new
                    ' partition can be typed from scratch.
                    If borra = MsgBoxResult.Yes Then
                        TextBox4.Text = ""
                        ComboBox4.Enabled = True
                        ComboBox5.Enabled = True
                        ComboBox4.Text = ""
                        ComboBox5.Text = ""
                        TextBox5.Text = ""
                        TextBox6.Text = ""
                        TextBox7.Text = ""
                        DateTimePicker1.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                        CheckBox1.Checked = False
                        CheckBox2.Checked = False
                        CheckBox3.Checked = False
                        CheckBox4.Checked = False
                    Else
                        ' On No, focus goes back to the partition number so another one can be
                        ' chosen.
                        ComboBox3.Focus()
                    End If
                End If
            End If


            ' The filter is cleared on both the normal and the error path so any other code
            ' reading rst91 sees all rows again.
            rst91.Filter = ""


        Catch ex As Exception
            rst91.Filter = ""
            'Mostramos el mensaje de Error
            MsgBox(ex.Message)
            Err.Clear()
        End Try


    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Const APOSTROPHE As Char = Chr(39)
        Const QUOTATION_MARK As Char = Chr(34)
        ' Letters, digits, control keys such as Backspace and Enter, and spaces pass; anything
        ' that is not punctuation, for example symbols such as + or $, falls to the final Else and
        ' is blocked.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' Because e.Handled arrives False, this test is true only for the apostrophe, which is
            ' blocked; the next test is true only for the quotation mark, also blocked; for a
            ' hyphen both tests are false and the Else lets it through.
            If e.Handled = Not (e.KeyChar = APOSTROPHE) Then
                e.Handled = True

            ElseIf e.Handled = Not (e.KeyChar = QUOTATION_MARK) Then
                e.Handled = True
            Else
                e.Handled = False

            End If
        Else

            e.Handled = True
        End If
    End Sub
    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        Const APOSTROPHE As Char = Chr(39)
        Const QUOTATION_MARK As Char = Chr(34)
        ' Phone entry allows digits, control keys, spaces and punctuation other than ' and ", so
        ' 555-1234 or (55) 1234 can be typed, while letters and symbols such as + are blocked.
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' Same comparison trick as the name filters: with e.Handled starting False, only the
            ' apostrophe and then only the quotation mark make a test true.
            If e.Handled = Not (e.KeyChar = APOSTROPHE) Then
                e.Handled = True

            ElseIf e.Handled = Not (e.KeyChar = QUOTATION_MARK) Then
                e.Handled = True
            Else
                e.Handled = False

            End If
        Else

            e.Handled = True
        End If
    End Sub
    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        Const APOSTROPHE As Char = Chr(39)
        Const QUOTATION_MARK As Char = Chr(34)
        ' Same rule as the first phone box: digits, control keys, spaces and punctuation except
        ' the two quote characters.
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not (e.KeyChar = APOSTROPHE) Then
                e.Handled = True

            ElseIf e.Handled = Not (e.KeyChar = QUOTATION_MARK) Then
                e.Handled = True
            Else
                e.Handled = False

            End If
        Else

            e.Handled = True
        End If
    End Sub
    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        Const APOSTROPHE As Char = Chr(39)
        Const QUOTATION_MARK As Char = Chr(34)
        ' Same rule as the other two phone boxes, so all three numbers accept identical
        ' characters.
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not (e.KeyChar = APOSTROPHE) Then
                e.Handled = True

            ElseIf e.Handled = Not (e.KeyChar = QUOTATION_MARK) Then
                e.Handled = True
            Else
                e.Handled = False

            End If
        Else

            e.Handled = True
        End If
    End Sub
    Private Sub CámarasIPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CámarasIPToolStripMenuItem.Click
        Frm_Cam_IP.ShowDialog()
    End Sub
    Private Sub BastonesGPRSToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' Requery refreshes the cities and returns the cursor to the first row; Find searches
            ' forward from the current row, so without this a city listed before the last match
            ' would not be found.
            rst81.Requery()
            ' The selected combo text is matched against the nombre column.
            rst81.Find("nombre = '" & ComboBox1.Text.Replace("'", "''") & "'")
            ' EOF after Find means no city matched; in that case the nine labels are left as they
            ' were.
            If Not rst81.EOF Then
                ' Three police, three fire and three hospital numbers fill Label18 to Label26 in
                ' that order, and a null becomes empty text so a previous city's number does not
                ' stay on screen.
                If Not IsDBNull(rst81.Fields("telef_pol1").Value) Then
                    Label18.Text = rst81.Fields("telef_pol1").Value.ToString
                Else
                    Label18.Text = ""
                End If
                If Not IsDBNull(rst81.Fields("telef_pol2").Value) Then
                    Label19.Text = rst81.Fields("telef_pol2").Value.ToString
                Else
                    Label19.Text = ""
                End If
                If Not IsDBNull(rst81.Fields("telef_pol3").Value) Then
                    Label20.Text = rst81.Fields("telef_pol3").Value.ToString
                Else
                    Label20.Text = ""
                End If
                If Not IsDBNull(rst81.Fields("telef_bomb1").Value) Then
                    Label21.Text = rst81.Fields("telef_bomb1").Value.ToString
                Else
                    Label21.Text = ""
                End If
                If Not IsDBNull(rst81.Fields("telef_bomb2").Value) Then
                    Label22.Text = rst81.Fields("telef_bomb2").Value.ToString
                Else
                    Label22.Text = ""
                End If
                If Not IsDBNull(rst81.Fields("telef_bomb3").Value) Then
                    Label23.Text = rst81.Fields("telef_bomb3").Value.ToString
                Else
                    Label23.Text = ""
                End If
                If Not IsDBNull(rst81.Fields("telef_hosp1").Value) Then
                    Label24.Text = rst81.Fields("telef_hosp1").Value.ToString
                Else
                    Label24.Text = ""
                End If
                If Not IsDBNull(rst81.Fields("telef_hosp2").Value) Then
                    Label25.Text = rst81.Fields("telef_hosp2").Value.ToString
                Else
                    Label25.Text = ""
                End If
                If Not IsDBNull(rst81.Fields("telef_hosp3").Value) Then
                    Label26.Text = rst81.Fields("telef_hosp3").Value.ToString
                Else
                    Label26.Text = ""
                End If
            End If
        Catch ex As Exception
            'Mostramos el mensaje de Error
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub ComboBox1_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBox1.SelectionChangeCommitted

    End Sub

    Private Sub ComboBox3_TextChanged(sender As Object, e As EventArgs) Handles ComboBox3.TextChanged
        ' Keeps at most three characters: typing 1234 leaves 123 with the caret after the third
        ' character. Assigning Text raises TextChanged again, which then finds length 3 and stops.
        If Len(ComboBox3.Text) > 3 Then
            Dim strPrimerosTresNumeros As String = Microsoft.VisualBasic.Left(ComboBox3.Text, 3)
            ComboBox3.Text = strPrimerosTresNumeros
            ComboBox3.SelectionStart = Len(strPrimerosTresNumeros)
        End If
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' Picking another call-group table runs the same tabla_call the partition loader uses, so
        ' the table shown follows the combo.
        tabla_call()
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        Const APOSTROPHE As Char = Chr(39)
        Const QUOTATION_MARK As Char = Chr(34)
        ' Same filter as TextBox1: letters, digits, control keys, spaces and punctuation other
        ' than the two quote characters.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not (e.KeyChar = APOSTROPHE) Then
                e.Handled = True

            ElseIf e.Handled = Not (e.KeyChar = QUOTATION_MARK) Then
                e.Handled = True
            Else
                e.Handled = False

            End If
        Else

            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        Dim objNewObjectData As New Object
        Dim strText As String
        Dim objNewObject As Object
        Dim strTypedText As String
        Try

            If e.KeyCode = Keys.F7 Then


                objNewObject = CreateObject("Word.Application")

                objNewObject.WordBasic.FileNew()

                'Pasamos el texto del textbox al Word.
                objNewObject.WordBasic.Insert(TextBox3.Text)

                'Aquí es donde le pedimos que haga una revisión ortográfica.
                objNewObject.WordBasic.ToolsSpelling()

                'Seleccionamos todo para poder copiar.
                objNewObject.WordBasic.EditSelectAll()

                'Copiamos todo.
                objNewObject.WordBasic.SetDocumentVar("MyVar", objNewObject.WordBasic.Selection)

                objNewObject.Visible = False


                strTypedText = objNewObject.WordBasic.GetDocumentVar("MyVar")
                strText = Microsoft.VisualBasic.Left(strTypedText, Len(strTypedText) - 1)
                TextBox3.Text = strText

                objNewObject.Documents.Close(0)
                objNewObject.Quit()
                objNewObject = Nothing

                TextBox3.Focus()
            End If
        Catch ex As Exception
            'Mostramos el mensaje de Error
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        Const APOSTROPHE As Char = Chr(39)
        Const QUOTATION_MARK As Char = Chr(34)
        ' Same filter as TextBox1 and TextBox2, with quotes rejected by the same comparison trick.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not (e.KeyChar = APOSTROPHE) Then
                e.Handled = True

            ElseIf e.Handled = Not (e.KeyChar = QUOTATION_MARK) Then
                e.Handled = True
            Else
                e.Handled = False

            End If
        Else

            e.Handled = True
        End If
    End Sub

    Private Sub RecordatoriosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecordatoriosToolStripMenuItem.Click
        ' TopLevel is set before ShowDialog, which shows the reminders form modally.
        Frm_Recordatorios.TopLevel = True
        Frm_Recordatorios.ShowDialog()
    End Sub

    Private Sub TextBox9_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False

        Else
            e.Handled = True

        End If
    End Sub

    Private Sub frm_client_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The account in Label1 and the TextBox1 text are handed to the SMS form before
        ' ShowDialog, so the dialog opens with them already loaded.
        frm_sms.cargar_sms(Label1.Text, TextBox1.Text)
        frm_sms.ShowDialog()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Same order as the SMS button: load the account and text first, then show the e-mail
        ' dialog modally.
        frm_correos.cargar_correo(Label1.Text, TextBox1.Text)
        frm_correos.ShowDialog()
    End Sub


    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Frm_grupo.TopLevel = True
        Frm_grupo.ShowDialog()
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' valida_textbox runs on every change, including text assigned by code, and its return
        ' value replaces the box contents.
        TextBox1.Text = valida_textbox(TextBox1.Text)



    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' The WhatsApp form reuses a cargar_sms loader and gets the same account and text as the
        ' SMS form.
        frm_whats.cargar_sms(Label1.Text, TextBox1.Text)
        frm_whats.TopLevel = True
        frm_whats.ShowDialog()
    End Sub

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        TextBox10.Text = valida_textbox(TextBox10.Text)
    End Sub

    Private Sub TextBox10_Validated(sender As Object, e As EventArgs) Handles TextBox10.Validated

    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        TextBox3.Text = valida_textbox(TextBox3.Text)
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        ' The partition name loaded from rst91 is assigned to this box, so that value also passes
        ' through valida_textbox.
        TextBox4.Text = valida_textbox(TextBox4.Text)
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        ' Phone numbers loaded from telefono1 to telefono3 pass through this handler and its two
        ' siblings as well as typed text.
        TextBox5.Text = valida_textbox(TextBox5.Text)
    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        TextBox6.Text = valida_textbox(TextBox6.Text)
    End Sub

    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        TextBox7.Text = valida_textbox(TextBox7.Text)
    End Sub

    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        TextBox8.Text = valida_textbox(TextBox8.Text)
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Frm_panel.TopLevel = True
        Frm_panel.ShowDialog()
    End Sub

    Private Sub SeguimientoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeguimientoToolStripMenuItem.Click
        ' Follow-up gets the account and TextBox1 text before being shown modally, the same order
        ' as the SMS and e-mail buttons.
        frm_seguimiento.carga_seguimiento(Label1.Text, TextBox1.Text)
        frm_seguimiento.TopLevel = True
        frm_seguimiento.ShowDialog()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Try
            ' Event history needs both a partition number and a partition name; each missing one
            ' gets a message in the chosen language and nothing opens.
            If ComboBox3.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter Number of Partition")
                Else
                    MsgBox("Ingrese el número de Partición")
                End If

            Else
                If TextBox4.Text = "" Then
                    If idioma = "English" Then
                        MsgBox("Enter Name of Partition")
                    Else
                        MsgBox("Ingrese el Nombre de Partición")
                    End If

                Else
                    ' When CheckForm returns True a new frm_dat_ev instance is created and loaded;
                    ' otherwise the default instance is used. Either way, historia receives the
                    ' account, partition number, TextBox1 text and partition name before
                    ' ShowDialog.
                    If CheckForm(frm_dat_ev) = True Then
                        Dim x As New frm_dat_ev
                        x.historia(Label1.Text, ComboBox3.Text, TextBox1.Text, TextBox4.Text)
                        x.ShowDialog()
                    Else
                        frm_dat_ev.historia(Label1.Text, ComboBox3.Text, TextBox1.Text, TextBox4.Text)
                        frm_dat_ev.ShowDialog()
                    End If

                End If

            End If
        Catch ex As Exception
            ' Any exception here is shown as a message and the history dialog stays unopened.
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' The emergency form is made top-level and shown modally, blocking this screen until it
        ' closes.
        frm_emergentes.TopLevel = True
        frm_emergentes.ShowDialog()
    End Sub
End Class
