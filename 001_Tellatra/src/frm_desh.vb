''' <summary>
''' Lists disabled accounts from the deshabilitada table and lets the operator disable an account,
''' or re-enable one from the list. Disabling marks the account's polling rows inactive and inserts
''' a deshabilitada row. Re-enabling deletes the selected deshabilitada row. Both buttons first look
''' up the account's partition '001' in rst93 (particiones); whether it is found decides which name
''' is stored, whether the administrator email and SMS notices are queued, and which history rows
''' are written. Load must run before the buttons, since it opens rst93 and rst80. After each change
''' the list is rebuilt from rst80, and FormClosed closes both recordsets.
''' </summary>
Public Class frm_desh
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Holds every row of particiones from Load onward; each button Requeries and Filters it to one
    ''' account's partition '001', then sets Filter back to "" (also in the Catch blocks), so the
    ''' next lookup starts from the whole table.
    ''' </summary>
    Dim rst93 As New ADODB.Recordset
    ''' <summary>
    ''' Doubles each single quote, so "O'Neil" becomes "O''Neil" and the value stays inside the
    ''' quoted literal it is pasted into, both in SQL text and in Filter expressions.
    ''' </summary>
    Private Function sql_txt(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function
    ''' <summary>
    ''' Requeries rst80 so rows just inserted or deleted through dbs.Execute appear, then rebuilds
    ''' the list. Column positions matter: 0 date, 1 time, 2 account, 3 name, 4 operator; the
    ''' buttons read columns 1 to 3 by index.
    ''' </summary>
    Private Sub actualiza_lv1()
        Try
            ListView1.Items.Clear()
            rst80.Requery()
            While Not rst80.EOF
                ' CDate throws on a value it cannot parse; the Catch then shows the message and
                ' the list keeps only the rows added before that record.
                With ListView1.Items.Add(FormatDateTime(CDate(rst80.Fields("fecha").Value.ToString), DateFormat.ShortDate))
                    ' The time is shown as HH:mm:ss, the form hora_mon stores, so Eliminar's delete
                    ' finds the row (the long-time pattern drops the hour's leading zero).
                    .SubItems.Add(1).Text = Format(CDate(rst80.Fields("hora").Value.ToString), "HH:mm:ss")
                    .SubItems.Add(2).Text = rst80.Fields("cuenta_mst").Value.ToString
                    .SubItems.Add(3).Text = rst80.Fields("nom_cuenta").Value.ToString
                    .SubItems.Add(4).Text = rst80.Fields("opr").Value.ToString
                End With
                ' Without MoveNext the loop would never reach EOF.
                rst80.MoveNext()
            End While
            ' Clears any selection left after the refill, so Remove needs a new choice by the
            ' operator.
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ListView1.SelectedItems.Clear()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Disables the account typed in TextBox1, in this order: empty check, duplicate check, polling
    ''' update, partition lookup, deshabilitada insert, then notices and history.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            If idioma = "English" Then
                MsgBox("Enter the Account to Disable", vbExclamation)
            Else
                MsgBox("Ingrese la Cuenta a Deshabilitar", vbExclamation)
            End If
            Exit Sub
        End If
        Try
            If ListView1.Items.Count > 0 Then
                ' Only the listed rows are compared, and Load may have limited rst80 to one
                ' station, so an account disabled from another station is not caught here.
                For i = 0 To ListView1.Items.Count - 1 Step 1
                    If ListView1.Items.Item(i).SubItems(2).Text = TextBox1.Text Then
                        If idioma = "English" Then
                            MsgBox("The Account Already Exists", vbExclamation)
                        Else
                            MsgBox("La Cuenta ya está Ingresada", vbExclamation)
                        End If
                        Exit Sub
                    End If
                Next
            End If

            ' Runs before the partition lookup, so the polling rows are deactivated whether or not
            ' the account exists in particiones.
            dbs.Execute("update polling set activo = 'False' where cuenta = '" & sql_txt(TextBox1.Text) & "'")
            rst93.Requery()
            ' For input 1234 the filter is cuenta_mst = '1234' and num_part = '001'; EOF right
            ' after filtering means no such partition row.
            rst93.Filter = "cuenta_mst = '" & sql_txt(TextBox1.Text) & "' and num_part = '001'"
            If rst93.EOF Then
                Dim nombre As String
                If idioma = "English" Then
                    nombre = "NOT FOUND"
                Else
                    nombre = "NO ENCONTRADO"
                End If
                ' Stores the typed account with the placeholder name. estacion comes from
                ' Frmmon.Label12, the same value Load filters on, so the new row appears after the
                ' refresh.
                dbs.Execute("insert into deshabilitada (fecha,hora,cuenta_mst,nom_cuenta,estacion,opr) VALUES ('" & fecha_mon & "','" & hora_mon & "','" & sql_txt(TextBox1.Text) & "','" & nombre & "','" & sql_txt(Frmmon.Label12.Text) & "','" & sql_txt(Frmmon.Label4.Text) & "')")
                If idioma = "English" Then
                    ' In this not-found branch no email or SMS notice is queued; history and audit
                    ' are written with partition "001" and placeholder names.
                    Call hist_dat_id(TextBox1.Text, "001", "CTDH", "ACCOUNT DISABLED", "9", "ACCOUNT DISABLED", "NOT FOUND", "NOT FOUND", hora_mon, fecha_mon, "", "0", "0", "")
                    Call hist_aud(TextBox1.Text, "001", "ACCOUNT DISABLED", "DISABLE ACCOUNT", hora_mon & " - " & operador_trn & " - Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                Else
                    Call hist_dat_id(TextBox1.Text, "001", "CTDH", "CUENTA DESHABILITADA", "9", "CUENTA DESHABILITADA", "NO ENCONTRADO", "NO ENCONTRADO", hora_mon, fecha_mon, "", "0", "0", "")
                    Call hist_aud(TextBox1.Text, "001", "CUENTA DESHABILITADA", "DESHABILITA CUENTA", hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                End If
            Else
                ' Takes the account and name from the found partition row rather than from the
                ' text box.
                dbs.Execute("insert into deshabilitada (fecha,hora,cuenta_mst,nom_cuenta,estacion,opr) VALUES ('" & fecha_mon & "','" & hora_mon & "','" & sql_txt(rst93.Fields("cuenta_mst").Value.ToString) & "','" & sql_txt(rst93.Fields("nom_cuenta").Value.ToString) & "','" & sql_txt(Frmmon.Label12.Text) & "','" & sql_txt(Frmmon.Label4.Text) & "')")

                Dim rstadmi As New ADODB.Recordset
                ' Only the first administracion row is consulted for the notice addresses.
                rstadmi.Open("select * from administracion", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If Not rstadmi.EOF Then
                    'Si el campo de correo del administrador no está vacio, se genera el msj 
                    If rstadmi.Fields("correo").Value.ToString <> "" Then
                        If idioma = "English" Then
                            ' Queues a notice row in correos with code DNCT; nothing is sent from
                            ' this form.
                            dbs.Execute("insert into correos (cuenta,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,url,mail,fecha,hora) VALUES ('" & sql_txt(rst93.Fields("cuenta_mst").Value.ToString) & "','" & sql_txt(rst93.Fields("nom_cuenta").Value.ToString) & "','DISABLE PARTITION','DISABLE ACCOUNT','9','DNCT','DISABLE ACCOUNT','001','','" & sql_txt(rstadmi.Fields("correo").Value.ToString) & "','" & fecha_mon & "','" & hora_mon & "')", ADODB.RecordTypeEnum.adSimpleRecord, 1)
                        Else
                            dbs.Execute("insert into correos (cuenta,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,url,mail,fecha,hora) VALUES ('" & sql_txt(rst93.Fields("cuenta_mst").Value.ToString) & "','" & sql_txt(rst93.Fields("nom_cuenta").Value.ToString) & "','PARTICION DESACTIVADA','DESACTIVACION DE CUENTA','9','DNCT','DESACTIVACION DE CUENTA','001','','" & sql_txt(rstadmi.Fields("correo").Value.ToString) & "','" & fecha_mon & "','" & hora_mon & "')", ADODB.RecordTypeEnum.adSimpleRecord, 1)
                        End If
                    End If
                    'Si el campo de telefono del administrador no está vacio, se genera el msj 
                    If rstadmi.Fields("sms").Value.ToString <> "" Then
                        If idioma = "English" Then
                            ' sms_msj gets code CNCT here, and its Boolean result is not acted on
                            ' in either language branch.
                            If sms_msj(rst93.Fields("cuenta_mst").Value.ToString, rst93.Fields("nom_cuenta").Value.ToString, "DISABLE PARTITION", "DISABLE ACCOUNT", "9", "CNCT", "DISABLE ACCOUNT", "001", rstadmi.Fields("sms").Value.ToString, "1", "") Then
                            End If
                        Else
                            sms_msj(rst93.Fields("cuenta_mst").Value.ToString, rst93.Fields("nom_cuenta").Value.ToString, "PARTICION DESACTIVADA", "DESACTIVACION DE CUENTA", "9", "CNCT", "DESACTIVACION DE CUENTA", "001", rstadmi.Fields("sms").Value.ToString, "1", "")
                        End If
                    End If
                End If
                ' Closed and released before the history calls, which read only rst93.
                rstadmi.Close()
                rstadmi = Nothing

                If idioma = "English" Then
                    ' The history row carries the real partition number and the particion field
                    ' from the matched row.
                    Call hist_dat_id(rst93.Fields("cuenta_mst").Value.ToString, rst93.Fields("num_part").Value.ToString, "CTDH", "ACCOUNT DISABLED", "9", "ACCOUNT DISABLED", rst93.Fields("nom_cuenta").Value.ToString, rst93.Fields("particion").Value.ToString, hora_mon, fecha_mon, "", "0", "0", "")
                    Call hist_aud(rst93.Fields("cuenta_mst").Value.ToString, rst93.Fields("num_part").Value.ToString, "ACCOUNT DISABLED", "DISABLE ACCOUNT", hora_mon & " - " & operador_trn & " - Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)

                Else
                    Call hist_dat_id(rst93.Fields("cuenta_mst").Value.ToString, rst93.Fields("num_part").Value.ToString, "CTDH", "CUENTA DESHABILITADA", "9", "CUENTA DESHABILITADA", rst93.Fields("nom_cuenta").Value.ToString, rst93.Fields("particion").Value.ToString, hora_mon, fecha_mon, "", "0", "0", "")
                    Call hist_aud(rst93.Fields("cuenta_mst").Value.ToString, rst93.Fields("num_part").Value.ToString, "CUENTA DESHABILITADA", "DESHABILITA CUENTA", hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                End If
            End If
            ' Clearing TextBox1 raises TextChanged, which passes the empty text through
            ' valida_textbox.
            rst93.Filter = ""
            Call actualiza_lv1()
            TextBox1.Text = ""
            TextBox1.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
            rst93.Filter = ""
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Re-enables the listed account that has focus. Values are read from FocusedItem, while the
    ''' guard checks SelectedItems.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    Dim respuesta As String
                    If idioma = "English" Then
                        respuesta = MsgBox("You Want Delete Record?", vbYesNo, "Remove")
                    Else
                        respuesta = MsgBox("Desea Eliminar el Registro", vbYesNo, "Eliminar")
                    End If
                    If respuesta = vbYes Then
                        rst93.Requery()
                        ' Looks up partition '001' of the listed account to choose the branch
                        ' below.
                        rst93.Filter = "cuenta_mst = '" & sql_txt(ListView1.FocusedItem.SubItems(2).Text) & "' and num_part = '001'"
                        If Not rst93.EOF Then

                            ' The delete matches fecha, hora and cuenta_mst against the text shown
                            ' in the list, which actualiza_lv1 formats as they are stored.
                            dbs.Execute("DELETE from deshabilitada where fecha = '" & sql_txt(ListView1.FocusedItem.Text) & "' and hora = '" & sql_txt(ListView1.FocusedItem.SubItems(1).Text) & "' and cuenta_mst = '" & sql_txt(ListView1.FocusedItem.SubItems(2).Text) & "'")
                            If idioma = "English" Then
                                ' Found branch: the name comes from list column 3, the partition
                                ' from rst93, and no notice is queued.
                                Call hist_dat_id(ListView1.FocusedItem.SubItems(2).Text, "001", "CTDH", "ENABLED ACCOUNT", "9", "ENABLED ACCOUNT", ListView1.FocusedItem.SubItems(3).Text, rst93.Fields("particion").Value.ToString, hora_mon, fecha_mon, "", "0", "0", "")
                            Else
                                Call hist_dat_id(ListView1.FocusedItem.SubItems(2).Text, "001", "CTDH", "CUENTA HABILITADA", "9", "CUENTA HABILITADA", ListView1.FocusedItem.SubItems(3).Text, rst93.Fields("particion").Value.ToString, hora_mon, fecha_mon, "", "0", "0", "")
                            End If
                        Else
                            ' Not-found branch: same delete as the found branch, followed by email
                            ' and SMS notices and a history row with a placeholder partition.
                            dbs.Execute("DELETE from deshabilitada where fecha = '" & sql_txt(ListView1.FocusedItem.Text) & "' and hora = '" & sql_txt(ListView1.FocusedItem.SubItems(1).Text) & "' and cuenta_mst = '" & sql_txt(ListView1.FocusedItem.SubItems(2).Text) & "'")
                            Dim rstadmi As New ADODB.Recordset
                            rstadmi.Open("select * from administracion", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            If Not rstadmi.EOF Then
                                'Si el campo de correo del administrador no está vacio, se genera el msj 
                                If rstadmi.Fields("correo").Value.ToString <> "" Then
                                    If idioma = "English" Then
                                        dbs.Execute("insert into correos (cuenta,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,url,mail,fecha,hora) VALUES ('" & sql_txt(ListView1.FocusedItem.SubItems(2).Text) & "','" & sql_txt(ListView1.FocusedItem.SubItems(3).Text) & "','ENABLED PARTITION','ENABLED ACCOUNT','9','DNCT','ENABLED ACCOUNT','001','','" & sql_txt(rstadmi.Fields("correo").Value.ToString) & "','" & fecha_mon & "','" & hora_mon & "')", ADODB.RecordTypeEnum.adSimpleRecord, 1)
                                    Else
                                        ' Same correos layout as the disable notice, but with the
                                        ' activation texts.
                                        dbs.Execute("insert into correos (cuenta,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,url,mail,fecha,hora) VALUES ('" & sql_txt(ListView1.FocusedItem.SubItems(2).Text) & "','" & sql_txt(ListView1.FocusedItem.SubItems(3).Text) & "','PARTICION ACTIVADA','ACTIVACION DE CUENTA','9','DNCT','ACTIVACION DE CUENTA','001','','" & sql_txt(rstadmi.Fields("correo").Value.ToString) & "','" & fecha_mon & "','" & hora_mon & "')", ADODB.RecordTypeEnum.adSimpleRecord, 1)
                                    End If
                                End If
                                'Si el campo de telefono del administrador no está vacio, se genera el msj 
                                If rstadmi.Fields("sms").Value.ToString <> "" Then
                                    If idioma = "English" Then
                                        If sms_msj(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(3).Text, "ENABLED PARTITION", "ENABLED ACCOUNT", "9", "CNCT", "ENABLED ACCOUNT", "001", rstadmi.Fields("sms").Value.ToString, "1", "") Then
                                        End If
                                    Else
                                        sms_msj(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(3).Text, "PARTICION ACTIVADA", "ACTIVACION DE CUENTA", "9", "CNCT", "ACTIVACION DE CUENTA", "001", rstadmi.Fields("sms").Value.ToString, "1", "")
                                    End If
                                End If
                            End If
                            rstadmi.Close()
                            rstadmi = Nothing

                            If idioma = "English" Then
                                ' No partition row exists, so the partition argument is the
                                ' localized placeholder.
                                Call hist_dat_id(ListView1.FocusedItem.SubItems(2).Text, "001", "CTDH", "ENABLED ACCOUNT", "9", "ENABLED ACCOUNT", ListView1.FocusedItem.SubItems(3).Text, "NOT FOUND", hora_mon, fecha_mon, "", "0", "0", "")
                            Else
                                Call hist_dat_id(ListView1.FocusedItem.SubItems(2).Text, "001", "CTDH", "CUENTA HABILITADA", "9", "CUENTA HABILITADA", ListView1.FocusedItem.SubItems(3).Text, "NO ENCONTRADO", hora_mon, fecha_mon, "", "0", "0", "")
                            End If

                        End If
                        ' TextBox1 is cleared and focused here too, although this path does not
                        ' read it.
                        rst93.Filter = ""
                        Call actualiza_lv1()
                        TextBox1.Text = ""
                        TextBox1.Focus()

                    End If
                Else
                    If idioma = "English" Then
                        MsgBox("Select the Register to Remove", vbExclamation)
                    Else
                        MsgBox("Seleccione el Registro a Eliminar", vbExclamation)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            rst93.Filter = ""
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' State greater than 0 means the recordset is open. Both are set to Nothing, and Load builds
    ''' new ones, so the form can be opened again.
    ''' </summary>
    Private Sub frm_desh_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If rst80.State > 0 Then rst80.Close()
        rst80 = Nothing
        If rst93.State > 0 Then rst93.Close()
        rst93 = Nothing
    End Sub
    Private Sub frm_desh_Leave(sender As Object, e As EventArgs) Handles Me.Leave
    End Sub
    ''' <summary>
    ''' Applies the language texts, then opens both recordsets. Val of Label12 picks the rst80
    ''' query: "3" gives where estacion = 3; non-numeric text gives 0, which lists every row; "-1"
    ''' gives -1, which opens neither query, so the Requery in actualiza_lv1 fails and its Catch
    ''' shows the message.
    ''' </summary>
    Private Sub frm_desh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lengua.lgj_frm_desh()
        TextBox1.Text = ""
        ListView1.Items.Clear()
        rst93 = New ADODB.Recordset
        rst80 = New ADODB.Recordset
        ' Opened unfiltered here; the buttons apply their own filters.
        rst93.Open("select * from particiones", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Val(Frmmon.Label12.Text) > 0 Then
            rst80.Open("select * from deshabilitada where estacion = " & Frmmon.Label12.Text, dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ElseIf Val(Frmmon.Label12.Text) = 0 Then
            rst80.Open("select * from deshabilitada", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        Call actualiza_lv1()
    End Sub
    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Lets letters, digits and control keys such as Backspace through, and drops everything
        ' else typed. Pasted text is not checked here; TextChanged handles it.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Runs on every change, including pastes and the clearing done by the buttons.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub
    ''' <summary>
    ''' Exports the current contents of rst80 to an .xls file chosen by the operator.
    ''' </summary>
    Private Sub ExportarExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarExcelToolStripMenuItem.Click
        Try
            If idioma = "English" Then
                SaveFileDialog1.Filter = "Exel File xls|*.xls"
                SaveFileDialog1.Title = "Save as"
            Else
                SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                SaveFileDialog1.Title = "Guardar Como"
            End If

            ' A cancelled dialog clears FileName, so the "no file" message shows instead of a save
            ' to the previous name.
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then SaveFileDialog1.FileName = ""
            If SaveFileDialog1.FileName <> "" Then
                ' Requery first so the export includes rows changed since the last refresh;
                ' reporte_excel receives rst80 itself.
                rst80.Requery()
                reporte_excel(rst80, SaveFileDialog1.FileName)
            Else
                If idioma = "English" Then
                    MsgBox("No File Selected", vbExclamation)
                Else
                    MsgBox("No se Seleccionó ningún Archivo", vbExclamation)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
End Class
