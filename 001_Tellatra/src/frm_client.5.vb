Partial Public Class frm_client
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting MaxLength only limits further typing, so text already longer than 13 characters
    ''' stays until edited; RadioButton2 applies the 10-character limit the same way.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        If RadioButton1.Checked = True Then
            TextBox9.MaxLength = 13
        End If
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        If RadioButton2.Checked = True Then
            TextBox9.MaxLength = 10
        End If
    End Sub

    ''' <summary>
    ''' Digits and control keys such as Backspace pass, and every other key is dropped, so only
    ''' typed input is filtered; pasted text does not raise KeyPress.
    ''' </summary>
    Private Sub TextBox9_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress

        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False


        Else
            e.Handled = True

        End If

    End Sub

    ''' <summary>
    ''' Val reads the leading number of the combo text and gives 0 for empty or non-numeric text, so
    ''' "7" or "7 days" passes while "" stops here with a message in the current language.
    ''' </summary>
    Private Sub Button9_Click_1(sender As Object, e As EventArgs) Handles Button9.Click
        If Val(ComboBox5.Text) > 0 Then

            ' The same scheduling dialog serves inactivity and autotest; the event string must be
            ' loaded before ShowDialog so the dialog opens on that event, and ShowDialog blocks
            ' until it closes.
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

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' The autotest interval counts as unset while the picker still shows midnight in long-time
        ' format, so enabling autotest with a zero interval is refused.
        If CheckBox1.Checked = True And DateTimePicker1.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime) Then

            If idioma = "English" Then
                MsgBox("Enter the Interval Test")
            Else
                MsgBox("Ingrese el Intervalo del Test")
            End If

        ElseIf CheckBox2.Checked = True And CheckBox1.Checked = False Then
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


    End Sub


    ''' <summary>
    ''' Same digits-and-control-keys filter as TextBox9.
    ''' </summary>
    Private Sub TextBox11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress

        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False


        Else
            e.Handled = True

        End If

    End Sub


    ''' <summary>
    ''' Letters and digits pass, lower-case letters are turned to upper case before they reach the
    ''' box, and spaces and control keys pass.
    ''' </summary>
    Private Sub TextBox10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            If Char.IsLower(e.KeyChar) Then e.KeyChar = UCase(e.KeyChar)
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = (e.KeyChar <> Microsoft.VisualBasic.ChrW(39)) Then
                e.Handled = True
            ElseIf e.Handled = (e.KeyChar <> Microsoft.VisualBasic.ChrW(34)) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub


    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click


        Try
            Dim cliente As String

            Dim numero As String


            ' The label text and TextBox1 text are handed to the external-application dialog
            ' before it is shown, so it opens already loaded for this client and number.
            cliente = Label1.Text
            numero = TextBox1.Text


            Frm_App_Ext_Tipo.cargar_app_ext(cliente, numero)
            Frm_App_Ext_Tipo.TopLevel = True
            Frm_App_Ext_Tipo.ShowDialog()

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
