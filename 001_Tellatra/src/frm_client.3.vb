Imports ADODB
Partial Public Class frm_client
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the translated captions; lgj_frm_client is called on it first thing in Load, before
    ''' any control is filled.
    ''' </summary>
    Dim lengua As New lenguaje

    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Station number picker. Load fills it with a blank entry plus "0" to "9999", and saving sends
    ''' its text as estacion, or 0 when it is blank.
    ''' </summary>
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Builds an ADODB command on the shared connection dbs, binding each value in order to the
    ''' next "?" placeholder as a Unicode string input parameter. For example, ("... cuenta = ?",
    ''' "123") gives one parameter of size 3. The size is at least 1, so "" still gets a positive
    ''' length of 1.
    ''' </summary>
    Private Function comando_sql(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(valor)), valor))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Saves the edited account and closes the form. A blank name stops here with a message in the
    ''' current language, and nothing is written.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        If TextBox1.Text = "" Then
            If idioma = "English" Then
                MsgBox("Enter the Customer Name")
            Else
                MsgBox("Ingrese el Nombre del Cliente")
            End If
            Exit Sub
        End If
        Try
            Dim auxConex As String
            auxConex = ComboBox2.Text
            If auxConex = "" Then
                ' An empty station is stored as 0; the integer becomes the string "0" when it is
                ' assigned to auxConex.
                auxConex = 0
            End If
            ' The thirteen values must stay in the same order as the placeholders, because binding
            ' is positional. Booleans travel as "True"/"False", the start date as yyyy-MM-dd, and
            ' the account from Label1 fills the final WHERE placeholder.
            comando_sql("Update cliente SET nombre = ?, direccion = ?,ciudad = ?, nota = ?, estacion = ?, maps_google = ?, clave_gen =  ?, ini_monitoreo = ?, cid = ?, ruc = ?, num_id = ?, cent_cost = ? where cuenta = ?", TextBox1.Text, TextBox2.Text, ComboBox1.Text, TextBox3.Text, auxConex, TextBox10.Text, TextBox8.Text, Format(CDate(DateTimePicker2.Value), "yyyy-MM-dd"), RadioButton2.Checked.ToString, RadioButton1.Checked.ToString, TextBox9.Text, TextBox11.Text, Label1.Text).Execute()
            update_dat1()
            ' Refreshes the list on frm_opclient only when a form with that name is open, so
            ' saving does not depend on it being open.
            For Each f As Form In Application.OpenForms
                If f.Name = frm_opclient.Name Then
                    frm_opclient.act_lv1()
                End If
            Next
            Me.Close()
        Catch ER As Exception
            MsgBox(ER.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Releases the four recordsets when focus leaves the form.
    ''' </summary>
    Private Sub frm_client_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        If rst69.State > 0 Then rst69.Close()
        If rst91.State > 0 Then rst91.Close()
        If rst82.State > 0 Then rst82.Close()
        If rst81.State > 0 Then rst81.Close()
    End Sub

    Private Sub frm_client_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_client()
        Try
            ComboBox1.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox4.Items.Clear()
            ComboBox5.Items.Clear()
            ComboBox2.Items.Clear()
            ' Each list starts with an empty entry, so the user can pick "no value".
            ComboBox1.Items.Add("")
            ComboBox3.Items.Add("")
            ComboBox4.Items.Add("")
            ComboBox2.Items.Add("")
            ComboBox5.Items.Add("")
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            TextBox9.Text = ""
            Label18.Text = ""
            Label19.Text = ""
            Label20.Text = ""
            Label21.Text = ""
            Label22.Text = ""
            Label23.Text = ""
            Label24.Text = ""
            Label25.Text = ""
            Label26.Text = ""
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox4.Text = ""
            TextBox3.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox10.Text = ""
            TextBox11.Text = ""
            ' Offers stations 0 to 9999, which is 10,000 entries after the blank one.
            For i As Integer = 0 To 9999 Step 1
                ComboBox2.Items.Add(CStr(i))
            Next
            ' A positive var_estacion pins the station and locks the picker.
            If var_estacion > 0 Then
                ComboBox2.Text = var_estacion
                ComboBox2.Enabled = False
            End If
            For i As Integer = 1 To 9 Step 1
                ComboBox5.Items.Add(CStr(i))
            Next
            ' Runs after the var_estacion assignment and overwrites it with Frmmon.Label12. A
            ' non-null estacion in the client record, read further down, overwrites it again.
            ComboBox2.Text = Frmmon.Label12.Text
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            Label1.Text = cuenta_tmp
            ' Resets the time picker to midnight and the start-date picker to today's date, which
            ' the record's ini_monitoreo may replace later.
            DateTimePicker1.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            DateTimePicker2.Text = Format(Now.ToUniversalTime.ToLocalTime, "dd/MM/yyyy")

            ' Each lookup sits in its own Try, so a failure in one list only leaves that list
            ' short and the rest of the form still loads.
            Try
                rst82 = New Recordset
                rst91 = New Recordset
                rst82.Open("select * from autotest", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                rst91.Open("select * from particiones", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                rst9.Requery()
            Catch eR As Exception
                Err.Clear()
            End Try
            Try
                rst81 = New Recordset
                rst81.Open("select * from ciudad", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                ' Adds only cities whose nombre is neither null nor empty, so the single blank
                ' entry added earlier stays the only blank.
                While rst81.EOF = False
                    If IsDBNull(rst81.Fields("nombre").Value) = False Then
                        If rst81.Fields("nombre").Value.ToString <> "" Then
                            ComboBox1.Items.Add(rst81.Fields("nombre").Value.ToString)
                        End If
                    End If
                    rst81.MoveNext()
                End While
            Catch eR As Exception
                Err.Clear()
            End Try
            Try
                ' Requeried before the loop so the cursor starts again at the first row and picks
                ' up current data.
                rst19.Requery()
                While rst19.EOF = False
                    ComboBox4.Items.Add(rst19.Fields("tabla").Value.ToString)
                    rst19.MoveNext()
                End While
            Catch eR As Exception
                Err.Clear()
            End Try
            Try
                rst69 = New Recordset
                ' The parameterized command carries its own connection, so the connection argument
                ' of Open is left out. If no row matches, the cleared fields stay empty.
                rst69.Open(comando_sql("select * from cliente where cuenta = ?", Label1.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rst69.EOF = False Then

                    If IsDBNull(rst69.Fields("nombre").Value) = False Then
                        TextBox1.Text = rst69.Fields("nombre").Value.ToString
                    End If
                    If IsDBNull(rst69.Fields("direccion").Value) = False Then
                        TextBox2.Text = rst69.Fields("direccion").Value.ToString
                    End If
                    If IsDBNull(rst69.Fields("ciudad").Value) = False Then
                        ComboBox1.Text = rst69.Fields("ciudad").Value.ToString
                    End If
                    If IsDBNull(rst69.Fields("nota").Value) = False Then
                        TextBox3.Text = rst69.Fields("nota").Value.ToString
                    End If
                    ' Each optional column has its own Try, so a missing or unconvertible column
                    ' skips only that field.
                    Try
                        If IsDBNull(rst69.Fields("estacion").Value) = False Then
                            ComboBox2.Text = rst69.Fields("estacion").Value.ToString
                            ' A record with a stored station is locked too, but only when
                            ' var_estacion pins the station.
                            If var_estacion > 0 Then
                                ComboBox2.Enabled = False
                            End If
                        End If
                    Catch eR As Exception
                        Err.Clear()
                    End Try
                    Try
                        If IsDBNull(rst69.Fields("clave_gen").Value) = False Then
                            TextBox8.Text = rst69.Fields("clave_gen").Value.ToString
                        End If
                    Catch eR As Exception
                        Err.Clear()
                    End Try
                    Try
                        If IsDBNull(rst69.Fields("maps_google").Value) = False Then
                            TextBox10.Text = rst69.Fields("maps_google").Value.ToString
                        End If
                    Catch eR As Exception
                        Err.Clear()
                    End Try
                    Try
                        If IsDBNull(rst69.Fields("ruc").Value) = False Then
                            ' ruc maps to RadioButton1 and cid to RadioButton2, the same pairing
                            ' the save uses.
                            RadioButton1.Checked = CBool(rst69.Fields("ruc").Value)
                        End If
                    Catch eR As Exception
                        Err.Clear()
                    End Try
                    Try
                        If IsDBNull(rst69.Fields("cid").Value) = False Then
                            RadioButton2.Checked = CBool(rst69.Fields("cid").Value)
                        End If
                    Catch eR As Exception
                        Err.Clear()
                    End Try
                    Try
                        If IsDBNull(rst69.Fields("num_id").Value) = False Then
                            TextBox9.Text = rst69.Fields("num_id").Value.ToString
                        End If
                    Catch eR As Exception
                        Err.Clear()
                    End Try
                    Try
                        If IsDBNull(rst69.Fields("cent_cost").Value) = False Then
                            TextBox11.Text = rst69.Fields("cent_cost").Value.ToString
                        End If
                    Catch eR As Exception
                        Err.Clear()
                    End Try
                    Try
                        If IsDBNull(rst69.Fields("ini_monitoreo").Value) = False Then
                            ' The stored value is turned into a date and shown as a short date; a
                            ' value that cannot be converted leaves today's date in place.
                            DateTimePicker2.Text = FormatDateTime(CDate(rst69.Fields("ini_monitoreo").Value.ToString), DateFormat.ShortDate)
                        End If
                    Catch eR As Exception
                        Err.Clear()
                    End Try

                End If
            Catch eR As Exception
                Err.Clear()
            End Try
            item_part()
        Catch eR As Exception
            ' A State greater than 0 means the recordset is open, so only open recordsets are
            ' closed before the error is reported.
            If rst69.State > 0 Then
                rst69.Close()
            End If
            If rst81.State > 0 Then
                rst81.Close()
            End If
            If rst82.State > 0 Then
                rst82.Close()
            End If
            If rst91.State > 0 Then
                rst91.Close()
            End If
            MsgBox(eR.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Calls tabla_call whenever the user leaves the ComboBox4 list.
    ''' </summary>
    Private Sub ComboBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.Leave
        tabla_call()
    End Sub

    Private Sub FotosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FotosToolStripMenuItem.Click
        ' Opens the image form modally, so the user must close it before returning here.
        frm_img1.TopLevel = True
        frm_img1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Filters typing in the code box. Letters are upper-cased, and digits, control keys such as
    ''' Backspace, and separators such as space pass. Apostrophe and double quote are blocked, other
    ''' punctuation passes, and anything else, such as "+" or "$", is rejected.
    ''' </summary>
    Private Sub TextBox8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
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
            ' Handled is still at its default False here, so this comparison is true exactly when
            ' the key is an apostrophe. The next one is true exactly when it is a double quote.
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

    ''' <summary>
    ''' Deletes the partition named in ComboBox3 for this account, after a confirmation prompt, and
    ''' then writes an audit entry.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            If ComboBox3.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Partition to Delete")
                Else
                    MsgBox("Ingrese la partición a Eliminar")
                End If
            Else
                If idioma = "English" Then
                    borra = MsgBox("You Want Delete Partition", MsgBoxStyle.YesNo, "Delete Partition")
                Else
                    borra = MsgBox("Desea Eliminar la Partición", MsgBoxStyle.YesNo, "Borrar Partición")
                End If
                If borra = MsgBoxResult.Yes Then
                    Try
                        ' Each delete is keyed on the account and partition number. If one fails,
                        ' the ones after it are skipped, the error is shown, and no audit entry
                        ' is written.
                        comando_sql("delete from usuarios where cuenta_mst = ? and num_part = ?", Label1.Text, ComboBox3.Text).Execute()
                        comando_sql("delete from zonas  where cuenta_mst = ? and num_part = ?", Label1.Text, ComboBox3.Text).Execute()
                        comando_sql("delete from horario where cuenta_mst = ? and num_part = ?", Label1.Text, ComboBox3.Text).Execute()
                        comando_sql("delete from particiones where cuenta_mst = ? and  num_part = ?", Label1.Text, ComboBox3.Text).Execute()
                        comando_sql("delete from autotest where  cuenta_mst = ? and num_part = ?", Label1.Text, ComboBox3.Text).Execute()
                        comando_sql("delete from apertura where  cuenta_mst = ? and num_part = ?", Label1.Text, ComboBox3.Text).Execute()
                        comando_sql("delete from cierre where  cuenta_mst = ? and num_part = ?", Label1.Text, ComboBox3.Text).Execute()
                    Catch er As Exception
                        MsgBox(er.Message)
                        Err.Clear()
                        item_part()
                        Exit Sub
                    End Try
                    If idioma = "English" Then
                        ' The audit entry records the account, the partition, a fixed category and
                        ' action in the current language, the time and operator, and two labels
                        ' from Frmmon.
                        hist_aud(Label1.Text, ComboBox3.Text, "CONFIGURATION CHANGE", "DELETE PARTITION", hora_mon & " - " & operador_trn & " - Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    Else
                        hist_aud(Label1.Text, ComboBox3.Text, "CAMBIO CONFIGURACION", "ELIMINA PARTICION", hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    End If
                    ' Rebuilds the partition list after the delete.
                    item_part()
                End If
            End If
        Catch er As Exception
            MsgBox(er.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Sends focus back to the partition picker until a partition is chosen.
    ''' </summary>
    Private Sub TextBox4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.GotFocus
        If ComboBox3.Text = "" Then
            ComboBox3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Applies the same key filter as the code box: letters are upper-cased, and apostrophes,
    ''' double quotes and non-punctuation symbols are rejected.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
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
End Class
