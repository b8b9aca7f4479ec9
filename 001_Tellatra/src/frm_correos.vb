Public Class frm_correos

    ''' <summary>
    ''' Called once in cargar_correo before the lists are filled.
    ''' </summary>
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Guard between actualiza_lv2 and ListView2_ItemCheck. The loader sets it to 1 just before it
    ''' ticks a box itself. The ItemCheck handler then skips its database write and sets it back to
    ''' 0, so each box ticked by the code is ignored exactly once.
    ''' </summary>
    Dim val_check As Integer = 0
    ' Definicion de los Resulsets
    Dim rst_correos As New ADODB.Recordset
    Dim rst_tipos As New ADODB.Recordset
    Dim rst_tipos_sms As New ADODB.Recordset


    ''' <summary>
    ''' Entry point used by other code to show an account. Label1 then holds the account key that
    ''' every later query and insert on this form filters by. Label2 only displays the account's
    ''' name.
    ''' </summary>
    Friend Sub cargar_correo(ByVal cuenta As String, ByVal nom_cuenta As String)

        lengua.lgj_frm_correos()

        Label1.Text = cuenta
        Label2.Text = nom_cuenta

        ' Both lists are emptied so nothing from a previous account remains. ListView2 stays empty
        ' until an address is selected.
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        ' Primero Actualizo el Listview1

        actualiza_lv1(cuenta)

    End Sub

    ''' <summary>
    ''' Builds a command on the shared connection dbs and adds one positional text parameter per
    ''' value. The values must be passed in the same order as the ? markers in the SQL.
    ''' </summary>
    Private Function crear_comando(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            ' The parameter size is never below 1, and a Nothing value is sent as an empty string.
            ' For example, an empty reference "" becomes a parameter of size 1 with value "".
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(valor), 1), If(valor, "")))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Reloads the account's addresses. Column 0 holds the database id, which the delete and
    ''' type-link queries later read back from the focused item. Column 1 holds the address and
    ''' column 2 the reference.
    ''' </summary>
    Private Sub actualiza_lv1(ByVal cuenta As String)

        rst_correos = New ADODB.Recordset

        ListView1.Items.Clear()

        rst_correos.Open(crear_comando("select * from correos_conf where cuenta = ?", cuenta), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Do While rst_correos.EOF = False
            Dim lvx As ListViewItem = ListView1.Items.Add(rst_correos.Fields("id").Value.ToString)
            lvx.SubItems.Add(1).Text = rst_correos.Fields("mail").Value.ToString
            ' The reference column is added only when the value is neither null nor empty. Rows
            ' without a reference therefore have just two subitems.
            If IsDBNull(rst_correos.Fields("referencia").Value) = False Then
                If rst_correos.Fields("referencia").Value.ToString <> "" Then
                    lvx.SubItems.Add(2).Text = rst_correos.Fields("referencia").Value.ToString
                End If
            End If


            lvx = Nothing
            rst_correos.MoveNext()
        Loop
        rst_correos.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try

            ' Checks run in order and the first failure shows a message in the current language
            ' and stops. The order is: not empty, contains "@", then contains a "." at or after
            ' the first "@".
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Mail for Messaging", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ingrese el Correo para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                End If

                Exit Sub
            End If

            If InStr(TextBox1.Text, "@") = 0 Then
                If idioma = "English" Then
                    MsgBox("The Email Address is not Valid!!! Exm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("La Dirección de Correo no es Válida!!! Ejm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                End If

                Exit Sub
            Else
                If InStr(InStr(TextBox1.Text, "@"), TextBox1.Text, ".") = 0 Then
                    If idioma = "English" Then
                        MsgBox("The Email Address is not Valid!!! Exm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                    Else
                        MsgBox("La Dirección de Correo no es Válida!!! Ejm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                    End If

                    Exit Sub
                Else

                    Dim key = 0

                    ' Duplicates are detected only against the addresses currently listed for this
                    ' account, comparing the full text of column 1.
                    If ListView1.Items.Count > 0 Then

                        For key = 0 To ListView1.Items.Count - 1

                            If TextBox1.Text = ListView1.Items(key).SubItems(1).Text Then
                                If idioma = "English" Then
                                    MsgBox("Mail Address Already Exists", MsgBoxStyle.Critical, "Error")
                                Else
                                    MsgBox("El Correo Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                                End If

                                Exit Sub
                            End If

                        Next

                    End If

                    ' No id is supplied, so the new row's id comes from the database. The list is
                    ' reloaded afterwards so that the id appears in column 0.
                    crear_comando("Insert into correos_conf(cuenta,mail,referencia)values(?,?,?)", Label1.Text, TextBox1.Text, TextBox2.Text).Execute()

                    TextBox1.Text = ""
                    TextBox2.Text = ""
                    actualiza_lv1(Label1.Text)
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Works on the focused item of ListView1, which allows only one selection.
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' The id is converted with CLng before being placed in the SQL, so a non-numeric
                ' id throws here. This handler has no Try block. The row must also match the
                ' account and the address text.
                crear_comando("delete from correos_conf where id = " & CLng(Me.ListView1.FocusedItem.Text) & " and cuenta = ? and mail = ?", Label1.Text, Me.ListView1.FocusedItem.SubItems.Item(1).Text).Execute()

                ' Removes every type link of the deleted address. ListView2 is then cleared
                ' because no address is selected any more.
                crear_comando("delete from correos_tipo where cuenta = ? and id_mail = ?", Label1.Text, ListView1.FocusedItem.Text).Execute()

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
                MsgBox("There are no Numbers to Delete", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("No Existen Números para Eliminar", MsgBoxStyle.Critical, "Error")
            End If

        End If

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        ' Keystrokes that are allowed: letters, digits, control keys such as Backspace, and
        ' separators such as the space bar. Punctuation is allowed except the two quote
        ' characters. Anything else, such as "+" or "$", is blocked. Pasted text does not pass
        ' through KeyPress.
        If Char.IsLetterOrDigit(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) = True Then
            ' Handled starts as False, so each test is true only when the key equals the quote.
            ' For "'" the first test gives False = False and blocks the key. For "@" both tests
            ' give False = True, so the key reaches the Else and is accepted.
            If e.Handled = ("'" <> e.KeyChar) Then
                e.Handled = True
            ElseIf e.Handled = ("""" <> e.KeyChar) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same key filter as TextBox1_KeyPress.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress

        If Char.IsLetterOrDigit(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) = True Then
            If e.Handled = ("'" <> e.KeyChar) Then
                e.Handled = True
            ElseIf e.Handled = ("""" <> e.KeyChar) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If


    End Sub

    ''' <summary>
    ''' ItemCheck fires before the box changes, so Checked still holds the old state. False means
    ''' the user is ticking the type, which inserts a link if none exists yet. True means the user
    ''' is unticking it, which deletes the link.
    ''' </summary>
    Private Sub ListView2_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try

            ' Skips boxes that actualiza_lv2 ticks itself while loading. Without this, loading
            ' would write links back to the database.
            If val_check = 0 Then

                If ListView1.Items.Count > 0 Then
                    ' With no address selected, the tick changes only on screen and nothing is
                    ' stored.
                    If ListView1.SelectedItems.Count > 0 Then
                        If ListView2.Items.Count > 0 Then

                            If ListView2.Items(e.Index).Checked = False Then

                                rst_tipos_sms = New ADODB.Recordset

                                rst_tipos_sms.Open(crear_comando("select * from correos_tipo where id_mail = ? and cuenta = ? and tipo = ?", ListView1.FocusedItem.Text, Me.Label1.Text, ListView2.Items(e.Index).Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

                                If rst_tipos_sms.EOF = True Then

                                    crear_comando("insert into correos_tipo(cuenta,id_mail,tipo) values (?,?,?)", Me.Label1.Text, ListView1.FocusedItem.Text, ListView2.Items(e.Index).Text).Execute()

                                End If
                                rst_tipos_sms.Close()

                            Else

                                If ListView2.Items(e.Index).Checked = True Then

                                    crear_comando("delete from correos_tipo where id_mail = ? and cuenta = ? and tipo = ?", ListView1.FocusedItem.Text, Me.Label1.Text, ListView2.Items(e.Index).Text).Execute()

                                End If

                            End If
                        End If
                    End If

                End If

            End If

            ' Runs after every event, whether or not a write was made, and re-arms the handler for
            ' the next user click.
            val_check = 0


        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                ' Loading the types depends on the focused item being the one just selected.
                actualiza_lv2(Label1.Text, CLng(ListView1.FocusedItem.Text))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Lists every type by name and ticks those already linked to the focused address. The links
    ''' come from correos_tipo and the names from tipos.
    ''' </summary>
    Private Sub actualiza_lv2(ByVal cuenta As String, ByVal id_sms As Long)

        Try

            rst_tipos_sms = New ADODB.Recordset

            ' This query reads the focused item and Label1 directly rather than its arguments.
            rst_tipos_sms.Open(crear_comando("select * from correos_tipo where id_mail = ? and cuenta = ?", ListView1.FocusedItem.Text, Label1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

            ListView2.Items.Clear()

            rst_tipos = New ADODB.Recordset

            rst_tipos.Open("select * from tipos  order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Do While rst_tipos.EOF = False
                ' Taking the last item as the one just added relies on the query's ascending name
                ' order, because ListView2 also sorts in ascending order.
                ListView2.Items.Add(rst_tipos.Fields("nombre").Value.ToString)

                ' Rewinds the link recordset so that every type is compared against all links. The
                ' work therefore grows as the number of types times the number of links.
                rst_tipos_sms.Requery()
                Do While rst_tipos_sms.EOF = False
                    If rst_tipos_sms.Fields("tipo").Value.ToString = rst_tipos.Fields("nombre").Value.ToString Then

                        ' Set immediately before the programmatic tick, which raises ItemCheck
                        ' synchronously.
                        val_check = 1
                        ListView2.Items(ListView2.Items.Count - 1).Checked = True


                    End If
                    rst_tipos_sms.MoveNext()
                Loop

                rst_tipos.MoveNext()
            Loop
            rst_tipos.Close()
            rst_tipos_sms.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try


    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        ' With ControlBox disabled, this menu item is the form's only way to close.
        Me.Close()
    End Sub

    Private Sub frm_correos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        rst_correos = Nothing
        rst_tipos = Nothing
        rst_tipos_sms = Nothing
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Every change, whether typed or pasted, is passed through valida_textbox and written back
        ' to the box.
        TextBox1.Text = valida_textbox(TextBox1.Text)

    End Sub


    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)

    End Sub
End Class
