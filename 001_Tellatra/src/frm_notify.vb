' Manages notification levels for one account, along with the types attached to each level, stored
' in the notify_conf and notify_tipo tables. A caller passes the account code and name to
' cargar_notify, which fills the level picker and loads the account's levels into ListView1.
' Choosing a level in ListView1 lists every row of tipos in ListView2 and checks those already
' linked to that level. Checking or unchecking an entry inserts or deletes its notify_tipo row.
' The shared val_check flag keeps the checks made while loading from being written back. All
' queries go through crear_comando with positional parameters.
Imports ADODB
Public Class frm_notify
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Set to 1 by actualiza_lv2 just before it checks an item in code. ListView2_ItemCheck skips
    ''' its database work while the flag is nonzero and then resets it to 0.
    ''' </summary>
    Dim val_check As Int32 = 0
    Dim rst_notify As New ADODB.Recordset
    Dim rst_tipos As New ADODB.Recordset
    Dim rst_tipos_notify As New ADODB.Recordset
    ''' <summary>
    ''' Must run before the form is used, because Label1 holds the account code that every later
    ''' query and insert reads.
    ''' </summary>
    Friend Sub cargar_notify(ByVal cuenta As String, ByVal nom_cuenta As String)


        ' Leaves an empty entry followed by the levels 1 through 999, so there are 1000 entries.
        ' The empty entry is what Button1 rejects.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("")
        For cont = 1 To 999
            ComboBox1.Items.Add(CStr(cont))
        Next


        Label1.Text = cuenta
        Label2.Text = nom_cuenta

        ListView1.Items.Clear()
        ListView2.Items.Clear()


        actualiza_lv1(cuenta)

    End Sub

    ''' <summary>
    ''' Binds the values to the "?" markers in order, converting each one to a string. The parameter
    ''' size is the text length with a minimum of 1, so an empty string still gets a positive size.
    ''' </summary>
    Private Function crear_comando(ByVal sql As String, ByVal ParamArray valores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As Object In valores
            Dim texto As String = CStr(valor)
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(texto)), texto))
        Next
        Return cmd
    End Function

    Private Sub actualiza_lv1(ByVal cuenta As String)
        rst_notify = New ADODB.Recordset
        ListView1.Items.Clear()
        ' The rows are read forward once, and the recordset is closed after the list is filled.
        rst_notify.Open(crear_comando("select * from notify_conf where cuenta_mst = ?", cuenta), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
        While rst_notify.EOF = False
            Dim rowi_f As ListViewItem
            rowi_f = ListView1.Items.Add(rst_notify("id").Value.ToString)
            ' The Text assignment replaces the value passed to Add. Column 1 holds the level,
            ' which Button1 compares against for duplicates.
            rowi_f.SubItems.Add(1).Text = rst_notify("nivel").Value.ToString
            ' A null reference adds no sub-item, so such a row has only the id and level columns.
            If Not IsDBNull(rst_notify("referencia").Value) Then
                rowi_f.SubItems.Add(2).Text = rst_notify("referencia").Value.ToString
            End If
            rowi_f = Nothing
            rst_notify.MoveNext()
        End While
        rst_notify.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try

            If ComboBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Choose Level for Sending Notifications", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Elija el Nivel para Envío de Notificaciones", MsgBoxStyle.Critical, "Error")
                End If

                Exit Sub
            End If

            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter Reference for Sending Notifications", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ingrese Referencia para Envío de Notificaciones", MsgBoxStyle.Critical, "Error")
                End If

                Exit Sub
            End If

            ' Compares the chosen level with column 1 of every listed row. For example, choosing
            ' "3" when a row already shows level 3 stops the insert.
            If ListView1.Items.Count > 0 Then
                Dim cont As Int32

                For cont = 0 To ListView1.Items.Count - 1
                    If ComboBox1.Text = ListView1.Items(cont).SubItems(1).Text Then
                        If idioma = "English" Then
                            MsgBox("Level Already Exists", MsgBoxStyle.Critical, "Error")
                        Else
                            MsgBox("El Nivel Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                        End If

                        Exit Sub
                    End If
                Next

            End If


            crear_comando("Insert into notify_conf(cuenta_mst,nivel,referencia)values(?,?,?)", Label1.Text, ComboBox1.Text, TextBox1.Text).Execute()
            ' Clears the inputs and reloads ListView1 from the table, which makes the new row and
            ' its generated id visible.
            ComboBox1.Text = ""
            TextBox1.Text = ""
            actualiza_lv1(Label1.Text)




        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then


                ' Uses FocusedItem rather than the selected item. The level row must match its id,
                ' the account and its level before it is removed.
                crear_comando("delete from notify_conf where id = " & CLng(ListView1.FocusedItem.Text) & " and cuenta_mst = ? and nivel = ?", Label1.Text, ListView1.FocusedItem.SubItems(1).Text).Execute()

                ' Removes the types linked to the deleted level id. ListView2 is cleared
                ' afterwards because no level is shown any more.
                crear_comando("delete from notify_tipo where cuenta_mst = ? and id_nivel = ?", Label1.Text, ListView1.FocusedItem.Text).Execute()


                actualiza_lv1(Label1.Text)
                ListView2.Items.Clear()

            Else
                If idioma = "English" Then
                    MsgBox("Choose a Number for Delete", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Debe Elejir un Número para Eliminar", MsgBoxStyle.Critical, "Error")
                End If

            End If
        Else
            If idioma = "English" Then
                MsgBox("There are no Numbers to Remove", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("No Existen Números para Eliminar", MsgBoxStyle.Critical, "Error")
            End If

        End If
    End Sub

    Private Sub ListView2_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView2.ItemCheck

        Try
            If val_check = 0 Then
                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        If ListView2.Items.Count > 0 Then
                            ' ItemCheck fires before the state changes, so Checked = False here
                            ' means the item is about to become checked.
                            If ListView2.Items(e.Index).Checked = False Then


                                rst_tipos_notify = New ADODB.Recordset()
                                rst_tipos_notify.Open(crear_comando("select * from notify_tipo where id_nivel = ? and cuenta_mst = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                                ' Inserts only if no matching row exists, which prevents duplicate
                                ' type links.
                                If rst_tipos_notify.EOF = True Then
                                    crear_comando("insert into notify_tipo(cuenta_mst,id_nivel,tipo) values (?,?,?)", Label1.Text, ListView1.FocusedItem.Text, ListView2.Items(e.Index).Text).Execute()
                                End If
                                rst_tipos_notify.Close()

                            ElseIf ListView2.Items(e.Index).Checked = True Then

                                crear_comando("delete from notify_tipo where id_nivel = ? and cuenta_mst = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text).Execute()

                            End If
                        End If
                    End If
                End If
            End If
            ' Resets the flag on every call, including calls it skipped. This means only one check
            ' made in code is ignored per assignment.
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
                actualiza_lv2(Label1.Text, ListView1.FocusedItem.Text)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Reads the level id from ListView1.FocusedItem and the account from Label1. The parameters
    ''' are not used.
    ''' </summary>
    Private Sub actualiza_lv2(ByVal cuenta As String, ByVal id_sms As Int64)
        Try

            rst_tipos_notify = New ADODB.Recordset()
            rst_tipos_notify.Open(crear_comando("select * from notify_tipo where id_nivel = ? and cuenta_mst = ?", ListView1.FocusedItem.Text, Label1.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ListView2.Items.Clear()

            rst_tipos = New ADODB.Recordset()
            rst_tipos.Open("select * from tipos  order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)

            While rst_tipos.EOF = False
                Dim rowi_f As ListViewItem
                rowi_f = ListView2.Items.Add(rst_tipos("nombre").Value.ToString)

                rowi_f = Nothing

                ' Re-runs the level's type query for each tipos row so the scan starts again from
                ' the first record. For example, with tipos A, B and C and only B linked, only the
                ' item for B is checked.
                rst_tipos_notify.Requery()
                While rst_tipos_notify.EOF = False
                    If rst_tipos_notify("tipo").Value.ToString = rst_tipos("nombre").Value.ToString Then
                        val_check = 1
                        ' Checks the item just added at the end of the list, with val_check set
                        ' first so the ItemCheck handler writes nothing.
                        ListView2.Items(ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_notify.MoveNext()
                End While
                rst_tipos.MoveNext()

            End While
            rst_tipos.Close()
            rst_tipos_notify.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub


    ''' <summary>
    ''' Drops the form's recordset references when it closes.
    ''' </summary>
    Private Sub frm_correos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rst_notify = Nothing
        rst_tipos = Nothing
        rst_tipos_notify = Nothing

    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress


        ' Letters, digits, control keys such as backspace, and separators such as space pass
        ' through. Any other non-punctuation key is blocked.
        If Char.IsLetterOrDigit(e.KeyChar) Then

            e.Handled = False ' letters and numbers

        ElseIf Char.IsControl(e.KeyChar) Then

            e.Handled = False ' backspace

        ElseIf Char.IsSeparator(e.KeyChar) Then

            e.Handled = False ' Spacebar allowed

        ElseIf Char.IsPunctuation(e.KeyChar) Then

            ' e.Handled starts as False. For an apostrophe (Chr 39), Not(True) is False, the test
            ' holds, and the key is blocked. For any other punctuation the first test fails.
            If e.Handled = Not (e.KeyChar = Microsoft.VisualBasic.Chr(39)) Then

                e.Handled = True ' Not Allowed

            ElseIf e.Handled = Not (e.KeyChar = Microsoft.VisualBasic.Chr(34)) Then

                e.Handled = True ' Not Allowed

            Else

                e.Handled = False ' Allowed

            End If

        Else

            e.Handled = True ' Not Allowed

        End If

    End Sub

    Private Sub frm_notify_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs lengua's routine for this form and then starts with an empty reference box.
        lengua.lgj_frm_notify()
        TextBox1.Text = ""
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Whatever valida_textbox returns replaces the typed text, which also covers pasted input
        ' that KeyPress never sees.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub
End Class
