' Lets the user keep a list of e-mail addresses for one account and, for each address, tick which
' entries of the tipos table it is linked to. Another form calls cargar_correo first; it puts the
' account in Label1, and every later query reads the account from there. Selecting an address in
' ListView1 fills ListView2 from tipos, with items checked where correos_tipo has a matching row.
' Ticking or unticking an item inserts or deletes that row. The val_check flag is shared between
' the fill routine and the ItemCheck handler so that checks set by code are not written back, and
' all SQL goes through crear_comando with positional parameters.
Imports ADODB

Public Class frm_correos

    Dim lengua As New lenguaje
    ''' <summary>
    ''' Set to 1 by actualiza_lv2 just before it checks an item from code; ListView2_ItemCheck skips
    ''' its database write while it is 1 and then puts it back to 0.
    ''' </summary>
    Dim val_check As Integer = 0

    Dim rst_correos As New ADODB.Recordset
    Dim rst_tipos As New ADODB.Recordset
    Dim rst_tipos_sms As New ADODB.Recordset

    ''' <summary>
    ''' Entry point for callers. Label1 keeps the account code that actualiza_lv1, both buttons and
    ''' the type list all use, so this must run before any of them.
    ''' </summary>
    Friend Sub cargar_correo(ByVal cuenta As String, ByVal nom_cuenta As String)
        lengua.lgj_frm_correos()

        Label1.Text = cuenta ' nombre de la cuenta 
        Label2.Text = nom_cuenta ' nombre del titular de la cuenta

        ListView1.Items.Clear()
        ListView2.Items.Clear()
        actualiza_lv1(cuenta)
    End Sub

    ' crea un comando con parametros sobre la conexion
    Private Function crear_comando(ByVal sql As String, ByVal ParamArray valores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        ' Values bind to the ? marks in the order given. Strings are sent as adVarWChar with a
        ' size equal to their length but at least 1, so an empty string such as a blank TextBox2
        ' still gets a valid size. Any other value is sent as a 4-byte adInteger.
        For Each valor As Object In valores
            If TypeOf valor Is String Then
                cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(CStr(valor).Length, 1), valor))
            Else
                cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, valor))
            End If
        Next
        Return cmd
    End Function

    Private Sub actualiza_lv1(ByVal cuenta As String)
        rst_correos = New ADODB.Recordset
        ListView1.Items.Clear()
        ' Each row of the account becomes an item whose text is the id, with subitem 1 holding the
        ' mail and subitem 2 the reference.
        rst_correos.Open(crear_comando("select * from correos_conf where cuenta = ?", cuenta), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly, -1)
        While rst_correos.EOF = False
            Dim lvs As ListViewItem = ListView1.Items.Add(rst_correos.Fields("id").Value.ToString())
            ' The text passed to SubItems.Add is replaced at once by the Text assignment, so
            ' subitem 1 holds the mail; Button1 and Button2 read it from index 1.
            lvs.SubItems.Add(CType(1, String)).Text = rst_correos.Fields("mail").Value.ToString()
            ' The reference column is added only when it is neither null nor empty, so such rows
            ' have just two columns.
            If IsDBNull(rst_correos.Fields("referencia").Value) = False Then
                If rst_correos.Fields("referencia").Value.ToString() <> "" Then
                    lvs.SubItems.Add(CType(2, String)).Text = rst_correos.Fields("referencia").Value.ToString()
                End If
            End If
            lvs = Nothing
            rst_correos.MoveNext()
        End While
        rst_correos.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim cont As Integer
            Dim cont2 As Integer

            If TextBox1.Text = "" Then ' No ha ingresado el correo
                If idioma = "English" Then
                    MsgBox("Enter the Mail for Messaging", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                Else
                    MsgBox("Ingrese el Correo para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If
            End If

            If InStr(TextBox1.Text, "@") = 0 Then ' si no existe una @ en el correo 
                If idioma = "English" Then
                    MsgBox("The Email Address is not Valid!!! Exm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                Else
                    MsgBox("La Dirección de Correo no es Válida!!! Ejm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If
            Else
                cont2 = InStr(TextBox1.Text, "@")
                If InStr(cont2, TextBox1.Text, ".") = 0 Then
                    If idioma = "English" Then
                        MsgBox("The Email Address is not Valid!!! Exm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                        Exit Sub
                    Else
                        MsgBox("La Dirección de Correo no es Válida!!! Ejm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                        Exit Sub
                    End If
                End If
            End If

            ' Validar si ya se encuentra ingresado el correo
            If ListView1.Items.Count > 0 Then
                ' Compares the typed text with the mail column of each listed row, which holds the
                ' account's addresses as of the last refresh.
                For cont = 0 To ListView1.Items.Count - 1
                    If TextBox1.Text = ListView1.Items.Item(cont).SubItems(1).Text Then
                        If idioma = "English" Then
                            MsgBox("Mail Address Already Exists", MsgBoxStyle.Critical, "Error")
                            Exit Sub
                        Else
                            MsgBox("El Correo Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                            Exit Sub
                        End If
                    End If
                Next
            End If
            ' No id is supplied, so it comes from the database; reloading the list afterwards
            ' shows the new row with its id.
            crear_comando("Insert into correos_conf(cuenta,mail,referencia)values(?,?,?)", Label1.Text, TextBox1.Text, TextBox2.Text).Execute()
            TextBox1.Text = ""
            TextBox2.Text = ""
            ' refresca la listview
            actualiza_lv1(Label1.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' Both deletes use the focused item. The first matches id, account and mail
                ' together, and the second removes that address's rows in correos_tipo so no links
                ' stay behind for its id.
                crear_comando("delete from correos_conf where id = ? and cuenta = ? and mail = ?", CInt(ListView1.FocusedItem.Text), Label1.Text, ListView1.FocusedItem.SubItems(1).Text).Execute()
                crear_comando("delete from correos_tipo where cuenta = ? and id_mail = ?", Label1.Text, ListView1.FocusedItem.Text).Execute()
                actualiza_lv1(Label1.Text)
                ' ListView2 showed the types of the removed address, so it is emptied.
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
                MsgBox("There are no Numbers to Delete", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("No Existen Números para Eliminar", MsgBoxStyle.Critical, "Error")
            End If
        End If
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' validaciones para el control correo
        If (Char.IsLetterOrDigit(e.KeyChar)) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf (Char.IsPunctuation(e.KeyChar)) Then
            ' These conditions compare rather than assign. Handled starts False, so "False = Not
            ' (KeyChar = "'")" is true only for an apostrophe, and the next test only for a double
            ' quote; both are blocked, while other punctuation such as @ . - _ passes. Characters
            ' outside all tested categories, such as + or $, reach the last branch and are
            ' blocked.
            If (e.Handled = Not (e.KeyChar = "'")) Then
                e.Handled = True
            ElseIf (e.Handled = Not (e.KeyChar = """")) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' validaciones para el control referencia
        If (Char.IsLetterOrDigit(e.KeyChar)) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf (Char.IsPunctuation(e.KeyChar)) Then
            ' Same rule as TextBox1_KeyPress: apostrophes and double quotes are refused, while
            ' other punctuation is allowed.
            If (e.Handled = Not (e.KeyChar = "'")) Then
                e.Handled = True
            ElseIf (e.Handled = Not (e.KeyChar = """")) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ListView2_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try
            ' actualiza la base de datos segun el item que se selecciona
            If val_check = 0 AndAlso ListView1.Items.Count > 0 AndAlso ListView1.SelectedItems.Count > 0 AndAlso ListView2.Items.Count > 0 Then
                ' ItemCheck fires before Checked changes. Checked = False here means the item is
                ' being ticked and leads to an insert, and Checked = True means it is being
                ' unticked and leads to a delete.
                If ListView2.Items.Item(e.Index).Checked = False Then
                    rst_tipos_sms = New ADODB.Recordset
                    rst_tipos_sms.Open(crear_comando("select * from correos_tipo where id_mail = ? and cuenta = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items.Item(e.Index).Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly, -1)
                    ' The insert runs only when no row for this address, account and type exists
                    ' yet, so a tick never adds a duplicate row.
                    If rst_tipos_sms.EOF = True Then
                        crear_comando("insert into correos_tipo(cuenta,id_mail,tipo) values (?,?,?)", Label1.Text, ListView1.FocusedItem.Text, ListView2.Items.Item(e.Index).Text).Execute()
                    End If
                    rst_tipos_sms.Close()
                Else
                    If ListView2.Items.Item(e.Index).Checked = True Then
                        crear_comando("delete from correos_tipo where id_mail = ? and cuenta = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items.Item(e.Index).Text).Execute()
                    End If
                End If
            End If
            ' The reset runs on every call, so a skip caused by actualiza_lv2 covers only the one
            ' check it triggered.
            val_check = 0

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
    End Sub
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        ' refresca la listview2
        If ListView1.Items.Count > 0 AndAlso ListView1.SelectedItems.Count > 0 Then
            ' The focused item's text, the row id, is passed as id_sms and converted to Long.
            actualiza_lv2(Label1.Text, ListView1.FocusedItem.Text)
        End If
    End Sub
    Private Sub actualiza_lv2(ByVal cuenta As String, ByVal id_sms As Long)
        Try
            ' obtinen los recordset
            rst_tipos_sms = New ADODB.Recordset
            ' The focused address's assignments are opened once. Requery then rewinds them for
            ' every type, so each type is compared against all assignments.
            rst_tipos_sms.Open(crear_comando("select * from correos_tipo where id_mail = ? and cuenta = ?", ListView1.FocusedItem.Text, Label1.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly, -1)
            ListView2.Items.Clear()
            rst_tipos = New ADODB.Recordset
            rst_tipos.Open("select * from tipos  order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly, -1)
            While rst_tipos.EOF = False
                Dim lvs As ListViewItem = ListView2.Items.Add(rst_tipos.Fields("nombre").Value.ToString())
                lvs = Nothing
                rst_tipos_sms.Requery()
                While rst_tipos_sms.EOF = False
                    If rst_tipos_sms.Fields("tipo").Value.ToString() = rst_tipos.Fields("nombre").Value.ToString() Then
                        val_check = 1
                        ' For example, with types A, B and C and one assignment for B, only B ends
                        ' up checked. val_check is set first so that the ItemCheck handler raised
                        ' by this line does not write the row back.
                        ListView2.Items.Item(ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_sms.MoveNext()
                End While
                rst_tipos.MoveNext()
            End While
            rst_tipos.Close()
            rst_tipos_sms.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub frm_correos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rst_correos = Nothing
        rst_tipos = Nothing
        rst_tipos_sms = Nothing
    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' On each change the text is passed through valida_textbox and replaced with its result.
        ' TextBox2_TextChanged does the same for the reference.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub

End Class
