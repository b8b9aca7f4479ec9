' Event handlers for the client form. They do three kinds of work: filter keystrokes and text
' typed into its text boxes, fill emergency phone labels from the shared ADO recordset rst81, and
' open other forms as modal dialogs. Most dialogs are first loaded with Label1.Text and
' TextBox1.Text through a cargar/carga/historia call, so the load must come before ShowDialog.
' Validation messages are in English when the shared idioma value is "English" and in Spanish
' otherwise. F7 in TextBox3 runs a late-bound Word session for spell checking.
Imports System.Management
Partial Public Class frm_client
    Inherits System.Windows.Forms.Form

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ' Requery refreshes rst81 and leaves the cursor on its first row, so Find searches the
            ' whole set forward. Single quotes in the name are doubled so the criteria string
            ' stays valid, so O'Brien becomes 'O''Brien'.
            With rst81
                .Requery()
                .Find("nombre = '" & Replace(ComboBox1.Text, "'", "''") & "'", , ADODB.SearchDirectionEnum.adSearchForward)

                ' When no row matches, Find leaves EOF True and the nine labels keep the values
                ' from the previous selection.
                If rst81.EOF = False Then

                    ' Labels 18-20, 21-23 and 24-26 take the three telef_pol, telef_bomb and
                    ' telef_hosp numbers in order. A DBNull field shows as an empty label instead
                    ' of raising on ToString.
                    If IsDBNull(.Fields("telef_pol1").Value) Then
                        Label18.Text = ""
                    Else
                        Label18.Text = .Fields("telef_pol1").Value.ToString
                    End If

                    If IsDBNull(.Fields("telef_pol2").Value) Then
                        Label19.Text = ""
                    Else
                        Label19.Text = .Fields("telef_pol2").Value.ToString
                    End If

                    If IsDBNull(.Fields("telef_pol3").Value) Then
                        Label20.Text = ""
                    Else
                        Label20.Text = .Fields("telef_pol3").Value.ToString
                    End If

                    If IsDBNull(.Fields("telef_bomb1").Value) Then
                        Label21.Text = ""
                    Else
                        Label21.Text = .Fields("telef_bomb1").Value.ToString
                    End If

                    If IsDBNull(.Fields("telef_bomb2").Value) Then
                        Label22.Text = ""
                    Else
                        Label22.Text = .Fields("telef_bomb2").Value.ToString
                    End If

                    If IsDBNull(.Fields("telef_bomb3").Value) Then
                        Label23.Text = ""
                    Else
                        Label23.Text = .Fields("telef_bomb3").Value.ToString
                    End If

                    If IsDBNull(.Fields("telef_hosp1").Value) Then
                        Label24.Text = ""
                    Else
                        Label24.Text = .Fields("telef_hosp1").Value.ToString
                    End If

                    If IsDBNull(.Fields("telef_hosp2").Value) Then
                        Label25.Text = ""
                    Else
                        Label25.Text = .Fields("telef_hosp2").Value.ToString
                    End If

                    If IsDBNull(.Fields("telef_hosp3").Value) Then
                        Label26.Text = ""
                    Else
                        Label26.Text = .Fields("telef_hosp3").Value.ToString
                    End If

                End If


            End With

        Catch exc As Exception
            ' Any ADO error, such as a missing field name, is reported to the user and the labels
            ' are left as they were.
            MsgBox(exc.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub ComboBox1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Caps the text at three characters and puts the caret back at the end, because assigning
        ' Text would otherwise move it. For example, "1234" becomes "123". The reassignment raises
        ' TextChanged again, but the length is then 3, so the loop stops.
        If Len(ComboBox3.Text) > 3 Then
            Dim v As String = Microsoft.VisualBasic.Left(ComboBox3.Text, 3)
            ComboBox3.Text = v
            ComboBox3.SelectionStart = Len(v)
        End If
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tabla_call()
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Letters, digits, control keys such as Backspace, and separators such as space pass
        ' through. Characters that are neither these nor punctuation, for example + or $, are
        ' blocked.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' e.Handled is still False here, so the test is True only when KeyChar is the single
            ' quote, and that key is blocked. For ",", (KeyChar <> "'") is True, False = True
            ' fails, the next test fails the same way, and the comma is allowed. Only ' and " are
            ' rejected among punctuation.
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

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Late-bound Object, so every Word call is resolved at run time. This needs Word to be
        ' installed.
        Dim WordFile As New Object
        Dim TextVar As String
        Dim convert As String

        Try

            If e.KeyCode = Keys.F7 Then
                WordFile = CreateObject("Word.Application")
                ' Sends the box text to a new Word document and runs the spelling check on it. The
                ' whole corrected document is then stored in a document variable so it can be read
                ' back as one string.
                WordFile.WordBasic.FileNew()
                WordFile.WordBasic.Insert(TextBox3.Text)
                WordFile.WordBasic.ToolsSpelling()
                WordFile.WordBasic.EditSelectAll()
                WordFile.WordBasic.SetDocumentVar("MyVar", WordFile.WordBasic.Selection)
                WordFile.Visible = False
                TextVar = WordFile.WordBasic.GetDocumentVar("MyVar")
                ' The last character is dropped because the selected text includes the document's
                ' closing paragraph mark. For example, "helo world" + mark comes back as "hello
                ' world".
                convert = Microsoft.VisualBasic.Left(TextVar, Len(TextVar) - 1)
                TextBox3.Text = convert
                ' Closes without saving (0) and quits, so the hidden Word instance does not stay
                ' running after a successful check.
                WordFile.Documents.Close(0)
                WordFile.Quit()
                WordFile = Nothing
                WordFile = Nothing

                TextBox3.Focus()
            End If


        Catch exc As Exception
            ' Errors from Word, including a missing installation, are shown in a message box and
            ' the text box keeps its old text.
            MsgBox(exc.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' Same filter as TextBox2: only the single and double quote are blocked among
            ' punctuation.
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

    Private Sub RecordatoriosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_Recordatorios.TopLevel = True
        Frm_Recordatorios.ShowDialog()
    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Only digits and control keys are accepted. MaxLength, set by RadioButton1 or
        ' RadioButton2, limits how many can be typed.
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub frm_client_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Loads the client's Label1 and TextBox1 values into the SMS form before showing it
        ' modally. Buttons 7, 9 and 10 follow the same load-then-show order.
        frm_sms.cargar_sms(Label1.Text, TextBox1.Text)
        frm_sms.ShowDialog()

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frm_correos.cargar_correo(Label1.Text, TextBox1.Text)
        frm_correos.ShowDialog()

    End Sub

    Private Sub BastonesGPRSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frm_batones.TopLevel = True
        frm_batones.ShowDialog()

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_grupo.TopLevel = True
        Frm_grupo.ShowDialog()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frm_notify.cargar_notify(Label1.Text, TextBox1.Text)
        frm_notify.ShowDialog()

    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Writes valida_textbox's result back into the same box. The other TextChanged handlers
        ' below do the same for their boxes.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frm_whats.cargar_sms(Label1.Text, TextBox1.Text)
        frm_whats.TopLevel = True
        frm_whats.ShowDialog()
    End Sub


    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox10.Text = valida_textbox(TextBox10.Text)
    End Sub


    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Lowercase letters are turned to uppercase before they are inserted, so "a" arrives as
        ' "A". Anything that is not a letter, digit or control key is blocked, including space and
        ' punctuation.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            If Char.IsLower(e.KeyChar) Then
                e.KeyChar = UCase(e.KeyChar)
            End If
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox11.Text = valida_textbox(TextBox11.Text)
    End Sub

    Private Sub TextBox10_Validated(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox3.Text = valida_textbox(TextBox3.Text)
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox4.Text = valida_textbox(TextBox4.Text)
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox5.Text = valida_textbox(TextBox5.Text)
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox6.Text = valida_textbox(TextBox6.Text)
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox7.Text = valida_textbox(TextBox7.Text)
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox8.Text = valida_textbox(TextBox8.Text)
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Frm_panel.TopLevel = True
        Frm_panel.ShowDialog()
    End Sub

    Private Sub SeguimientoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Follow-up data is loaded into frm_seguimiento before the modal dialog opens.
        frm_seguimiento.carga_seguimiento(Label1.Text, TextBox1.Text)
        frm_seguimiento.TopLevel = True
        frm_seguimiento.ShowDialog()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            ' The partition number in ComboBox3 is checked first, then the partition name in
            ' TextBox4. Only the first missing value is reported.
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


                    ' When CheckForm returns True for the default frm_dat_ev, a fresh instance is
                    ' built, loaded and shown, and its reference is dropped after the dialog
                    ' closes. Otherwise the default instance is loaded and shown.
                    If CheckForm(frm_dat_ev) = True Then

                        Dim f As New frm_dat_ev()
                        f.historia(Label1.Text, ComboBox3.Text, TextBox1.Text, TextBox4.Text)
                        f.ShowDialog()
                        f = Nothing

                    Else
                        frm_dat_ev.historia(Label1.Text, ComboBox3.Text, TextBox1.Text, TextBox4.Text)
                        frm_dat_ev.ShowDialog()

                    End If

                End If

            End If

        Catch ex As Exception
            ' Exceptions are cleared without any message, so a failure here leaves the user with
            ' no dialog and no notice.
            Err.Clear()
        End Try

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frm_emergentes.TopLevel = True
        frm_emergentes.ShowDialog()
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RadioButton1.Checked = True Then
            ' Radio button 1 allows 13 digits in TextBox9 and radio button 2 allows 10. Text
            ' already longer than the new limit is not trimmed.
            TextBox9.MaxLength = 13
        End If
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RadioButton2.Checked = True Then
            TextBox9.MaxLength = 10
        End If
    End Sub

    Private Sub TextBox9_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Val reads only the leading number of the text, so "3 días" gives 3 and empty or
        ' non-numeric text gives 0. Zero blocks the inactivity schedule dialog.
        If Val(ComboBox5.Text) > 0 Then

            ' The event name "inactividad" is passed so frm_aplicar_horarios applies its schedule
            ' to inactivity control. Button13 passes "autotest" instead.
            frm_aplicar_horarios.cargar_evento("inactividad")
            frm_aplicar_horarios.TopLevel = True
            frm_aplicar_horarios.ShowDialog()
        Else

            If idioma = "English" Then
                MsgBox("To Enable Inactivity Control you must Select the Number of Days")
            Else
                MsgBox("Para Habilitar el Control de Inactividad debe Seleccionar el Número de Días")
            End If

        End If

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ' A midnight value stands for an empty test interval when autotest (CheckBox1) is on. The
        ' comparison matches only if the picker's text uses the same long-time format that
        ' FormatDateTime produces for the current culture.
        If CheckBox1.Checked = True And DateTimePicker1.Text = FormatDateTime("00:00:00", DateFormat.LongTime) Then
            If idioma = "English" Then
                MsgBox("Enter the Interval Test")
            Else
                MsgBox("Ingrese el Intervalo del Test")
            End If
        Else
            ' Synchro (CheckBox2) is allowed only together with autotest. The schedule dialog
            ' opens only when both checks pass.
            If CheckBox2.Checked = True And CheckBox1.Checked = False Then
                If idioma = "English" Then
                    MsgBox("To Enable Synchro Must Enable Autotest")
                Else
                    MsgBox("Para Habilitar Sincrónico debe habilitar Autotest")
                End If

            Else

                frm_aplicar_horarios.cargar_evento("autotest")
                frm_aplicar_horarios.TopLevel = True
                frm_aplicar_horarios.ShowDialog()
            End If

        End If


    End Sub


End Class
