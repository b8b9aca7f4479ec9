' Manages GPS device records in the disp_gps table and assigns each device a route. All SQL runs
' through crea_cmd against the shared dbs connection, filtered by var_estacion whenever it is
' above zero. On load, rst_disp is opened once; acti_lv1 re-queries it after every insert, update,
' delete or route assignment to rebuild ListView1. The list row's text (id) and its first subitem
' (id_disp) are the keys that the delete, double-click and route-assignment handlers read back
' from the focused row.
Imports ADODB

Public Class Frm_dispositivos
    Private rst_disp As ADODB.Recordset
    Dim lengua As New lenguaje

    ''' <summary>
    ''' Builds a command on dbs whose ? markers are bound, by position, to the given values as
    ''' Unicode string input parameters. A Nothing value becomes "". The declared size is the text
    ''' length but never below 1, so "" gets size 1 and "ABC" gets size 3.
    ''' </summary>
    Private Function crea_cmd(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            Dim texto As String = If(valor, "")
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(texto)), texto))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Closes the form-level recordset only if its state is above adStateClosed, so closing a form
    ''' whose load failed before Open causes no error.
    ''' </summary>
    Private Sub Frm_dispositivos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If rst_disp IsNot Nothing Then
                If rst_disp.State > ObjectStateEnum.adStateClosed Then
                    rst_disp.Close()
                End If
                rst_disp = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' The order matters: rst_disp must be opened before acti_lv1 runs, because acti_lv1 only calls
    ''' Requery on it and never opens it.
    ''' </summary>
    Private Sub Frm_dispositivos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lengua.lgj_frm_dispositivos()
            TextBox1.Text = ""
            TextBox3.Text = ""
            TextBox2.Text = ""

            rst_disp = New Recordset
            If var_estacion > 0 Then
                rst_disp.Open(crea_cmd("select * from disp_gps where estacion = ?", var_estacion), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Else
                rst_disp.Open("select * from disp_gps", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End If
            acti_lv1()
            carga_cb1()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Refills the route combo, with a blank first entry, from rutas names for the current station
    ''' (or all routes when var_estacion is not above zero). On error, the recordset is closed only
    ''' if it is still open.
    ''' </summary>
    Friend Sub carga_cb1()
        Dim rs_cb As Recordset
        Try
            ComboBox1.Items.Clear()
            ComboBox1.Items.Add("") 'Agrgar elemento Blanco
            rs_cb = New Recordset
            If var_estacion > 0 Then
                rs_cb.Open(crea_cmd("select nombre from rutas where estacion = ?", var_estacion), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Else
                rs_cb.Open("select nombre from rutas", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End If
            Do While Not rs_cb.EOF
                ComboBox1.Items.Add(rs_cb.Fields("nombre").Value.ToString)
                rs_cb.MoveNext()
            Loop
            rs_cb.Close()
            rs_cb = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
            If rs_cb IsNot Nothing Then
                If rs_cb.State > ObjectStateEnum.adStateClosed Then
                    rs_cb.Close()
                End If
                rs_cb = Nothing
            End If
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Requery re-runs the query opened in Load, so the list shows rows changed since then. Each
    ''' row holds id as the item text, then id_disp, phone, name and, only when nm_ruta is neither
    ''' Null nor empty, the route name.
    ''' </summary>
    Private Sub acti_lv1()
        Try
            ListView1.Items.Clear()
            Dim li As ListViewItem
            rst_disp.Requery()

            Do While Not rst_disp.EOF
                li = ListView1.Items.Add(rst_disp.Fields("id").Value.ToString)
                ' The number passed to Add becomes only the initial subitem text and is replaced
                ' at once by the Text assignment, so subitem positions come from the order of the
                ' calls.
                li.SubItems.Add(1).Text = rst_disp.Fields("id_disp").Value.ToString
                li.SubItems.Add(2).Text = rst_disp.Fields("phone").Value.ToString
                li.SubItems.Add(3).Text = rst_disp.Fields("name").Value.ToString
                If Not IsDBNull(rst_disp.Fields("nm_ruta").Value) Then
                    If rst_disp.Fields("nm_ruta").Value.ToString <> "" Then
                        ' A row without a route ends with four columns, not five, so code reading
                        ' SubItems(4) would fail on such rows.
                        li.SubItems.Add(4).Text = rst_disp.Fields("nm_ruta").Value.ToString
                    End If
                End If
                li = Nothing
                rst_disp.MoveNext()
            Loop
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Digits, control keys such as Backspace and separators such as space are let through. Letters
    ''' and other symbols are rejected, and punctuation is decided by the inner branch.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        '     Numeros o ' Ò " 
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not e.KeyChar = "'" Then
                e.Handled = True
            ElseIf e.Handled = Not e.KeyChar = """" Then
                e.Handled = True
            Else
                e.Handled = False

            End If
        Else
            e.Handled = True

        End If
    End Sub
    ''' <summary>
    ''' Like the other key filters, but letters are also accepted, and lowercase letters are
    ''' replaced by their uppercase form before they reach the box.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        '     Numeros o ' Ò " 
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False

            If Char.IsLower(e.KeyChar) Then
                ' Changing KeyChar here replaces the typed character, so typing "a" inserts "A".
                e.KeyChar = UCase(e.KeyChar)
            End If
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not e.KeyChar = "'" Then
                e.Handled = True
            ElseIf e.Handled = Not e.KeyChar = """" Then
                e.Handled = True
            Else
                e.Handled = False

            End If
        Else
            e.Handled = True

        End If
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        '     Numeros o ' Ò " 
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = Not e.KeyChar = "'" Then
                e.Handled = True
            ElseIf e.Handled = Not e.KeyChar = """" Then
                e.Handled = True
            Else
                e.Handled = False

            End If
        Else
            e.Handled = True

        End If
    End Sub
    ''' <summary>
    ''' An empty box passes here and is caught later by Button1's required-field check. For example,
    ''' "12345" (length 5) shows the warning and puts the focus back in the box.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        If Len(TextBox1.Text) > 0 And Len(TextBox1.Text) < 6 Then
            If idioma = "English" Then
                MsgBox("Enter Minimum 6 Digits for Register", MsgBoxStyle.Exclamation)
            Else
                MsgBox("Ingrese 6 Dígitos mínimo para el Registro", MsgBoxStyle.Exclamation)
            End If
            TextBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as TextBox1_Leave with a 10-character minimum: "555123" (length 6) warns and
    ''' refocuses, and "" passes.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        If Len(TextBox2.Text) > 0 And Len(TextBox2.Text) < 10 Then
            If idioma = "English" Then
                MsgBox("Enter Minimum 10 Digits for Number", MsgBoxStyle.Exclamation)
            Else
                MsgBox("Ingrese 10 Dígitos mínimo para el Numero", MsgBoxStyle.Exclamation)
            End If
            TextBox2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Saves the form as an upsert keyed on id_disp (TextBox1). If a row with that id_disp exists
    ''' for the current station, its phone and name are updated. Otherwise a new row is inserted
    ''' with var_estacion as its station.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If TextBox1.Text <> "" And TextBox2.Text <> "" And TextBox3.Text <> "" Then
                Dim rs_dis As New Recordset
                If var_estacion > 0 Then
                    rs_dis.Open(crea_cmd("select id_disp from disp_gps where id_disp = ? and estacion = ?", TextBox1.Text, var_estacion), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                Else
                    rs_dis.Open(crea_cmd("select id_disp from disp_gps where id_disp = ?", TextBox1.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                End If
                ' The Finally closes the lookup recordset even when the update or insert throws.
                ' The outer Catch then shows the error, and the boxes are left filled so the user
                ' can retry.
                Try
                    If Not rs_dis.EOF Then
                        If var_estacion > 0 Then
                            ' The station filter on the update matches the lookup, so a matching
                            ' id_disp belonging to another station is not changed.
                            crea_cmd("update disp_gps set phone = ?, name = ? where id_disp = ? and estacion = ?", TextBox2.Text, TextBox3.Text, TextBox1.Text, var_estacion).Execute()
                        Else
                            crea_cmd("update disp_gps set phone = ?, name = ? where id_disp = ?", TextBox2.Text, TextBox3.Text, TextBox1.Text).Execute()
                        End If
                    Else
                        crea_cmd("insert into disp_gps (id_disp,phone,name,estacion) values (?,?,?,?)", TextBox1.Text, TextBox2.Text, TextBox3.Text, var_estacion).Execute()
                    End If
                Finally
                    rs_dis.Close()
                End Try
                rs_dis = Nothing
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
                acti_lv1()
            Else
                If idioma = "English" Then
                    MsgBox("You must fill out the required fields")
                Else
                    MsgBox("Debe llenar los campos Obligatorios")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the focused list row by its id (the item text) after a Yes/No confirmation. The
    ''' boxes are cleared and the list refreshed whatever the answer. With an empty list, nothing
    ''' happens and no message is shown.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                Dim re As String
                If idioma = "English" Then
                    re = MsgBox("You Want to Delete Register", MsgBoxStyle.YesNo, "Delete Zone")
                Else
                    re = MsgBox("Desea Eliminar el Registro", MsgBoxStyle.YesNo, "Borrar Zona")
                End If

                If re = vbYes Then
                    ' The row is chosen by FocusedItem, not by SelectedItems, even though the
                    ' check above counts selected items.
                    crea_cmd("delete from disp_gps where id = ?", ListView1.FocusedItem.Text).Execute()
                End If
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
                acti_lv1()
            Else
                If idioma = "English" Then
                    MsgBox("Choose a record to delete", MsgBoxStyle.OkOnly)
                Else
                    MsgBox("Elija un registro para eliminar", MsgBoxStyle.OkOnly)
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads the focused row into the edit boxes so Button1 can update it. The boxes are cleared
    ''' first, so nothing from an earlier entry stays if the row is gone.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                Dim rs_reporte As New ADODB.RecordsetClass

                ' This query only confirms that the row still exists in disp_gps. The values
                ' copied below come from the list columns (id_disp, phone, name), not from the
                ' recordset.
                rs_reporte.Open(crea_cmd("select id_disp from disp_gps where id = ?", ListView1.FocusedItem.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                If Not rs_reporte.EOF Then
                    TextBox1.Text = ListView1.FocusedItem.SubItems(1).Text
                    TextBox2.Text = ListView1.FocusedItem.SubItems(2).Text
                    TextBox3.Text = ListView1.FocusedItem.SubItems(3).Text
                End If
                rs_reporte.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the route form modally. The route combo is not reloaded here after the dialog closes.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            My.Forms.Frm_rutas.TopLevel = True
            My.Forms.Frm_rutas.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Assigns the route named in ComboBox1 to the focused device. It checks, in order, that a
    ''' route is chosen, that the list has rows, and that one is selected, and shows a message for
    ''' the first check that fails.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Dim rs_ruta As Recordset
            If ComboBox1.Text <> "" Then
                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        ' Deleting the device's existing ruta_bastones rows first means a
                        ' reassignment replaces the old set rather than adding to it. If the copy
                        ' below fails partway, this delete has already run and nm_ruta keeps its
                        ' old value.
                        crea_cmd("delete from ruta_bastones where id_disp = ?", ListView1.FocusedItem.SubItems(1).Text).Execute()
                        rs_ruta = New Recordset
                        Try
                            rs_ruta.Open(crea_cmd("select * from rutas_asigned where nm_ruta = ?", ComboBox1.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                            Do While Not rs_ruta.EOF
                                ' Each rutas_asigned row for the route is copied with the device's
                                ' id_disp in place of the route. Null fields become "" through
                                ' ToString on the DBNull value.
                                crea_cmd("insert into ruta_bastones (cuenta_mst,num_part,id_disp,nom_cuenta,particion)values (?,?,?,?,?)", rs_ruta.Fields("cuenta_mst").Value.ToString, rs_ruta.Fields("num_part").Value.ToString, ListView1.FocusedItem.SubItems(1).Text, rs_ruta.Fields("nom_cuenta").Value.ToString, rs_ruta.Fields("particion").Value.ToString).Execute()
                                rs_ruta.MoveNext()
                            Loop
                            rs_ruta.Close()
                            rs_ruta = Nothing
                            ' nm_ruta is set only after every row has been copied, so the list
                            ' column appears only when the whole copy succeeded.
                            crea_cmd("update disp_gps set nm_ruta = ? where id_disp = ?", ComboBox1.Text, ListView1.FocusedItem.SubItems(1).Text).Execute()

                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Err.Clear()
                            If rs_ruta IsNot Nothing Then
                                If rs_ruta.State > ObjectStateEnum.adStateClosed Then
                                    rs_ruta.Close()
                                End If
                                rs_ruta = Nothing
                            End If

                        End Try
                        ' The list is refreshed whether the assignment succeeded or failed, so it
                        ' shows the current nm_ruta values.
                        acti_lv1()
                    Else
                        If idioma = "English" Then
                            MsgBox("Select Item")
                        Else
                            MsgBox("Elija Registro")
                        End If

                    End If
                Else
                    If idioma = "English" Then
                        MsgBox("No Items")
                    Else
                        MsgBox("Sin Registros")
                    End If
                End If
            Else
                If idioma = "English" Then
                    MsgBox("Select Route")
                Else
                    MsgBox("Elija Ruta")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
End Class
