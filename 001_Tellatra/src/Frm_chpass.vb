' Lets an operator change their password in the operador table. On load the form reads that
' operator's row, using the index typed on frmpass, and shows the old-password box only when a
' non-empty password is already stored. The save button compares the old password against that
' cached row and requires both new entries to match. It then writes the new value with a
' parameterised update and logs an audit entry through hist_aud. All three boxes share the same
' keystroke filter, which upper-cases letters, and every edit also passes through valida_textbox.
Imports ADODB

Public Class frm_chpass

    Dim lengua As New lenguaje
    ''' <summary>
    ''' Holds the operator row opened in Load; Button1_Click reads its pasword field to check the
    ''' old password, and FormClosed closes it.
    ''' </summary>
    Dim rst_pass As New Recordset
    Dim passw As ADODB.Field
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            ' Both new-password boxes must be filled before anything else is checked; an empty
            ' old-password box is not tested here.
            If TextBox2.Text = "" Or TextBox3.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter New Password and Confirmation")
                Else
                    MsgBox("Ingrese Clave Nueva y Confirmación")
                End If

            Else
                ' The old password is only demanded when Load made TextBox1 visible, meaning a
                ' password is already stored. If Load failed and rst_pass never opened, reading
                ' Fields throws and the Catch block shows the message.
                If TextBox1.Visible = True AndAlso rst_pass.Fields("pasword").Value.ToString <> TextBox1.Text Then ' --- Registro del Operador EXISTENTE
                    If idioma = "English" Then
                        MsgBox("Incorrect Old Password")
                    Else
                        MsgBox("La Clave Anterior es Esrrónea")
                    End If
                    ' Jumps to the shared reset so only the two new-password boxes are cleared,
                    ' and the typed old password stays in place.
                    GoTo inicia
                End If
                If TextBox2.Text = TextBox3.Text Then
                    Dim cmd As New ADODB.Command
                    cmd.ActiveConnection = dbs
                    cmd.CommandText = "update operador set pasword = ? where indice = ?"
                    cmd.Parameters.Append(cmd.CreateParameter("pasword", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 255, TextBox3.Text))
                    ' The row is chosen by the same frmpass.TextBox1 text that Load used to fetch
                    ' the password being compared.
                    cmd.Parameters.Append(cmd.CreateParameter("indice", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 255, frmpass.TextBox1.Text))
                    cmd.Execute()
                    If idioma = "English" Then
                        ' The audit entry is written only after the update runs, so a failed
                        ' Execute jumps to Catch and leaves no history record.
                        Call hist_aud("0000", "001", "REGISTER", "CHANGE OF PASSWORD", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    Else
                        Call hist_aud("0000", "001", "REGISTRO", "CAMBIO DE CONTRASEÑA", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    End If
                    Me.Close()
                    ' Leaves before the reset at inicia, so the boxes are not cleared on a form
                    ' that is already closing.
                    Exit Try
                Else
                    If idioma = "English" Then
                        MsgBox("The New Password do not Match")
                    Else
                        MsgBox("Las claves nuevas no concuerdan")
                    End If
                End If
            End If
inicia:     TextBox2.Text = ""
            TextBox3.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    Private Sub frm_chpass_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing an ADO recordset that is already closed raises an error, so the state is checked
        ' first.
        If rst_pass.State <> ObjectStateEnum.adStateClosed Then rst_pass.Close()
    End Sub
    Private Sub frm_chpass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_chpass()
        Try
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            Dim campo As Integer
            ' Assigning the text to an Integer drops leading zeros and rejects non-numeric input.
            ' For example, "007" becomes 7 and the query looks for indice = '7', while "abc"
            ' throws and is reported by the Catch block.
            campo = frmpass.TextBox1.Text
            rst_pass.Open("select indice, pasword from operador where indice = '" & campo & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, -1)
            ' The row is then sought again with Find from the first record, and EOF after Find
            ' means no matching operator, so TextBox1 keeps its designer visibility.
            If Not rst_pass.BOF Then rst_pass.MoveFirst()
            rst_pass.Find("indice = '" & campo & "'", 0, 1)
            If Not rst_pass.EOF Then
                If Not IsDBNull(rst_pass.Fields("pasword").Value) Then
                    If rst_pass.Fields("pasword").Value.ToString <> "" Then
                        TextBox1.Visible = True
                    Else : TextBox1.Visible = False
                    End If
                Else : TextBox1.Visible = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Letters and digits pass but are upper-cased, so every password typed here is stored in
        ' capitals; control keys such as backspace and separators are also allowed.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            If Char.IsLower(e.KeyChar) Then
                e.KeyChar = UCase(e.KeyChar)
            End If
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not e.KeyChar = "'" Then
                e.Handled = True
            ElseIf e.Handled = Not e.KeyChar = Chr(34) Then
                e.Handled = True
            Else : e.Handled = False
            End If
        Else : e.Handled = True
        End If
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            If Char.IsLower(e.KeyChar) Then
                e.KeyChar = UCase(e.KeyChar)
            End If
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not e.KeyChar = "'" Then
                e.Handled = True
            ElseIf e.Handled = Not e.KeyChar = Chr(34) Then
                e.Handled = True
            Else : e.Handled = False
            End If
        Else : e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            If Char.IsLower(e.KeyChar) Then
                e.KeyChar = UCase(e.KeyChar)
            End If
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not e.KeyChar = "'" Then
                e.Handled = True
            ElseIf e.Handled = Not e.KeyChar = Chr(34) Then
                e.Handled = True
            Else : e.Handled = False
            End If
        Else : e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Runs on every change, including pasted text, which skips the per-character KeyPress
        ' filter.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        TextBox3.Text = valida_textbox(TextBox3.Text)
    End Sub

End Class
