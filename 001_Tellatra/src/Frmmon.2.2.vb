' Drives the right-click account menu on ListView1 and two background jobs tied to the shared dbs
' connection. On a right-click the form reads the operator's permission flags from the "opr"
' database and checks whether the focused row's account exists in cliente, then builds a menu in
' the current idioma language. ContextMenuStrip1_ItemClicked dispatches by comparing the clicked
' item's text with the same localized strings, so builder and handler must use identical labels.
' Most options first confirm the account and partition in particiones and then open a dialog on
' frm_dat_ev or another form. sms_msj polls once a minute on its own thread, and temp_bkp moves
' rows from temporales_bkp into temporales.
Imports TELLATRA.Module1
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports TELLATRA.Cls_gps_sqls
Imports TELLATRA.Cls_gps_beans
Imports System.Threading
Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blanks every listed label on frm_events and unchecks its CheckBox1, so no values from an
    ''' earlier display remain on that form.
    ''' </summary>
    Private Sub limpia_evt()

        frm_events.Label2.Text = ""
        frm_events.Label3.Text = ""
        frm_events.Label5.Text = ""
        frm_events.Label6.Text = ""
        frm_events.Label8.Text = ""
        frm_events.Label10.Text = ""
        frm_events.Label53.Text = ""
        frm_events.Label55.Text = ""

        frm_events.Label14.Text = ""
        frm_events.Label15.Text = ""
        frm_events.Label16.Text = ""
        frm_events.Label18.Text = ""
        frm_events.Label19.Text = ""
        frm_events.Label20.Text = ""
        frm_events.Label21.Text = ""
        frm_events.Label23.Text = ""
        frm_events.Label25.Text = ""
        frm_events.Label26.Text = ""

        frm_events.Label29.Text = ""
        frm_events.Label30.Text = ""
        frm_events.Label31.Text = ""
        frm_events.Label32.Text = ""
        frm_events.Label33.Text = ""
        frm_events.Label34.Text = ""
        frm_events.Label35.Text = ""
        frm_events.Label36.Text = ""
        frm_events.Label37.Text = ""
        frm_events.Label38.Text = ""

        frm_events.Label39.Text = ""
        frm_events.Label40.Text = ""
        frm_events.Label41.Text = ""

        frm_events.CheckBox1.Checked = False
        frm_events.label45.Text = ""
        frm_events.Label46.Text = ""
        frm_events.Label48.Text = ""
        frm_events.Label50.Text = ""
        frm_events.Label51.Text = ""
    End Sub
    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick

        ' Only the right button builds and shows the menu; other clicks fall through with nothing
        ' done.
        If (e.Button = MouseButtons.Right) Then
            ' Items are cleared first so entries from the previous right-click do not pile up.
            ContextMenuStrip1.Items.Clear()

            Dim db1 As New ADODB.Connection
            Dim rd As New ADODB.Recordset


            ' If carga_db cannot open db1, no menu is shown, but db1 is still closed at the end.
            If carga_db(db1, "opr") = True Then

                ' Val turns Label4's text into the operator index and yields 0 for non-numeric
                ' text. Columns e and f are read as booleans below: e allows "Add Account" and f
                ' allows "Modify Account". ADO cursor 2 is dynamic and lock 3 is optimistic.
                rd.Open("select indice,e,f,g from operador where indice = " & Val(Label4.Text), db1, 2, 3)

                If Not rd.EOF = True Then

                    Dim rd1 As New ADODB.Recordset
                    Dim cta As String
                    ' Sub-item 2 of the focused row carries the account number that every later
                    ' lookup uses.
                    cta = ListView1.FocusedItem.SubItems(2).Text
                    ' This lookup runs on the shared dbs connection, not on db1, and single quotes
                    ' are doubled so the account fits inside the SQL literal.
                    rd1.Open("select * from cliente where cuenta = '" & cta.Replace("'", "''") & "'", dbs, 2, 1)
                    ' An account missing from cliente only gets the add option, if permitted, plus
                    ' History.
                    If rd1.EOF = True Then
                        With ContextMenuStrip1.Items
                            If rd.Fields("e").Value = True Then
                                If idioma = "English" Then
                                    .Add("Add Account")
                                Else
                                    .Add("Agregar Cuenta")
                                End If
                            End If
                            If idioma = "English" Then
                                .Add("History")
                            Else
                                .Add("Historia")
                            End If

                        End With
                    Else

                        ' A registered account gets the modify option, if permitted, and the full
                        ' set of detail views.
                        With ContextMenuStrip1.Items
                            If rd.Fields("f").Value = True Then
                                If idioma = "English" Then
                                    .Add("Modify Account")
                                Else
                                    .Add("Modificar Cuenta")
                                End If
                            End If
                            If idioma = "English" Then
                                .Add("History")
                                .Add("Users")
                                .Add("Zoning")
                                .Add("Schedules")
                                .Add("Photos")
                                .Add("Reminders")
                                .Add("IP Cameras")
                                .Add("State Partitioned")

                            Else
                                .Add("Historia")
                                .Add("Usuarios")
                                .Add("Zonificación")
                                .Add("Horarios")
                                .Add("Fotos")
                                .Add("Recordatorios")
                                .Add("Cámaras IP")
                                .Add("Estado de Particiones")

                            End If
                        End With
                    End If
                    ' State > 0 means the recordset is open, so only an open recordset is closed.
                    If rd1.State > 0 Then
                        rd1.Close()
                    End If
                    rd1 = Nothing

                End If
                If rd.State > 0 Then
                    rd.Close()
                End If

                ' The menu opens at the click point relative to ListView1.
                ContextMenuStrip1.Show(ListView1, e.Location)
            End If

            ' db1 is closed only if carga_db left it open.
            If db1.State > 0 Then
                db1.Close()
            End If
            rd = Nothing
            db1 = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Starts sms_msj on a new thread; errors while creating or starting it are discarded.
    ''' </summary>
    Private Sub inicia_thread_sms_msj()

        Try
            thread_sms_msj = New Threading.Thread(AddressOf sms_msj)
            thread_sms_msj.Start()

        Catch ex As Exception
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Runs as an endless loop and checks once a minute whether the tracker program should be
    ''' started.
    ''' </summary>
    Private Sub sms_msj()

        Dim rd As ADODB.Recordset = Nothing

        Try
            While True


                rd = New ADODB.Recordset

                ' Only the presence of at least one gps_reg row matters; the column values are not
                ' read.
                rd.Open("select cuenta_mst from gps_reg", dbs, 2, 1)
                If rd.EOF = False Then
                    Dim process() As System.Diagnostics.Process
                    ' GetProcessesByName matches the process name without the .exe extension, so
                    ' an empty array means the tracker is not running.
                    process = System.Diagnostics.Process.GetProcessesByName("Rastreador GPS Gmap Tellatra")

                    If process.Length = 0 Then
                        ' The executable is started from the user's application-data folder under
                        ' tellatra, and 6 is passed as its argument string.
                        System.Diagnostics.Process.Start(Environ("appdata") + "\tellatra\Rastreador GPS Gmap Tellatra.exe", 6)

                    End If
                End If
                rd.Close()
                rd = Nothing

                ' One-minute pause between checks.
                Thread.Sleep(60000)
            End While

        Catch ex As Exception
            ' On any error the open recordset is closed and, after a minute, a fresh thread
            ' resumes polling; the current thread then ends because the loop is left.
            Err.Clear()
            If rd IsNot Nothing AndAlso rd.State > 0 Then rd.Close()
            Thread.Sleep(60000)
            Call inicia_thread_sms_msj()

        End Try

    End Sub

    ''' <summary>
    ''' Copies each row of temporales_bkp into temporales and then deletes it from the backup table.
    ''' </summary>
    Private Sub temp_bkp()

        Dim rd_tmp As New ADODB.Recordset
        Try
            ' Optimistic locking (3) is needed so the row can be deleted through this recordset.
            rd_tmp.Open("select * from temporales_bkp", dbs, 2, 3)
            While Not rd_tmp.EOF
                ' Every field goes through ToString with quotes doubled, so DBNull values become
                ' empty strings. Option 1 tells ADO the command is SQL text.
                dbs.Execute("INSERT INTO temporales (fecha,hora,cuenta_mst,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,estado,color,receptor,linea) VALUES('" & (rd_tmp.Fields("fecha").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("hora").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("cuenta_mst").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("nom_cuenta").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("particion").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("tipo").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("prioridad").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("codigo").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("descripcion").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("num_part").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("estado").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("color").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("receptor").Value).ToString.Replace("'", "''") & "','" & (rd_tmp.Fields("linea").Value).ToString.Replace("'", "''") & "')", , 1)
                ' The delete runs only after the insert returned. If the insert throws, the loop
                ' stops in the Catch, and this row and all later ones stay in the backup table.
                rd_tmp.Delete()

                rd_tmp.MoveNext()
            End While

        Catch ex As Exception

        Finally
            ' The recordset is closed whether the copy finished or stopped on an error.
            If rd_tmp.State > 0 Then rd_tmp.Close()
        End Try
    End Sub
    Private Sub ContextMenuStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked

        ' These strings must match the labels added in ListView1_MouseClick exactly, because
        ' dispatch compares item text. Order does not matter, so Photos and Schedules being
        ' swapped relative to the menu has no effect.
        Dim op1, op2, op3, op4, op5, op6, op7, op8, op9, op10 As String
        Dim rd As New ADODB.Recordset

        If idioma = "English" Then
            op1 = "Add Account"

            op2 = "History"
            op3 = "Modify Account"

            op4 = "Users"
            op5 = "Zoning"
            op6 = "Photos"
            op7 = "Schedules"
            op8 = "Reminders"
            op9 = "IP Cameras"
            op10 = "State Partitioned"

        Else
            op1 = "Agregar Cuenta"

            op2 = "Historia"
            op3 = "Modificar Cuenta"
            op4 = "Usuarios"
            op5 = "Zonificación"
            op6 = "Fotos"
            op7 = "Horarios"
            op8 = "Recordatorios"
            op9 = "Cámaras IP"

            op10 = "Estado de Particiones"

        End If

        ' The clicked item's text picks the branch; text matching none of op1 to op10 does
        ' nothing.
        Dim senT As String = e.ClickedItem.Text.ToString()
        If senT = op1 Then
            'agregar cliente
            cuenta_tmp = ""
            ' cuenta_tmp is reset before the client form is called with the focused row's account.
            frm_opclient.crear_cli(ListView1.FocusedItem.SubItems(2).Text)

        ElseIf senT = op2 Then
            'historia

            rd.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & ListView1.FocusedItem.SubItems(2).Text.Replace("'", "''") & "' and num_part = '" & ListView1.FocusedItem.SubItems(5).Text.Replace("'", "''") & "'", dbs, 2, 1)
            ' History is the only option that still opens when the account and partition pair is
            ' missing, passing "NO ENCONTRADO" for the name and partition.
            If rd.EOF = True Then
                frm_dat_ev.historia(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, "NO ENCONTRADO", "NO ENCONTRADO")
                frm_dat_ev.ShowDialog()
            Else

                frm_dat_ev.historia(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, (rd.Fields("nom_cuenta").Value).ToString, (rd.Fields("particion").Value).ToString)
                frm_dat_ev.ShowDialog()
            End If
            rd.Close()

        ElseIf senT = op3 Then
            'modificar cliente
            cuenta_tmp = ""
            ' The result of modif_cli is checked, but both outcomes lead to the same behavior.
            If frm_opclient.modif_cli(ListView1.FocusedItem.SubItems(2).Text) Then

            End If

        ElseIf senT = op4 Then
            ' Lookup by account (sub-item 2) and partition number (sub-item 5); when no row
            ' matches, no dialog opens.
            rd.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & ListView1.FocusedItem.SubItems(2).Text.Replace("'", "''") & "' and num_part = '" & ListView1.FocusedItem.SubItems(5).Text.Replace("'", "''") & "'", dbs, 2, 1)
            If rd.EOF = False Then
                frm_dat_ev.usuarios(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, (rd.Fields("nom_cuenta").Value).ToString, (rd.Fields("particion").Value).ToString, 0)
                frm_dat_ev.ShowDialog()
            End If
            rd.Close()

        ElseIf senT = op5 Then

            rd.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & ListView1.FocusedItem.SubItems(2).Text.Replace("'", "''") & "' and num_part = '" & ListView1.FocusedItem.SubItems(5).Text.Replace("'", "''") & "'", dbs, 2, 1)
            If rd.EOF = False Then
                frm_dat_ev.zonas(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, (rd.Fields("nom_cuenta").Value).ToString, (rd.Fields("particion").Value).ToString)
                frm_dat_ev.ShowDialog()
            End If
            rd.Close()

        ElseIf senT = op7 Then
            rd.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & ListView1.FocusedItem.SubItems(2).Text.Replace("'", "''") & "' and num_part = '" & ListView1.FocusedItem.SubItems(5).Text.Replace("'", "''") & "'", dbs, 2, 1)
            If rd.EOF = False Then
                frm_dat_ev.horario(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, (rd.Fields("nom_cuenta").Value).ToString, (rd.Fields("particion").Value).ToString)
                frm_dat_ev.ShowDialog()
            End If
            rd.Close()

        ElseIf senT = op6 Then

            ' Photos only requires the account to have some partition and passes sub-item 3
            ' instead of the partition number.
            rd.Open("select cuenta_mst from particiones where cuenta_mst = '" & ListView1.FocusedItem.SubItems(2).Text.Replace("'", "''") & "'", dbs, 2, 1)
            If rd.EOF = False Then
                frm_img.carga_img(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(3).Text)
                frm_img.ShowDialog()
            End If
            rd.Close()

        ElseIf senT = op8 Then
            rd.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & ListView1.FocusedItem.SubItems(2).Text.Replace("'", "''") & "' and num_part = '" & ListView1.FocusedItem.SubItems(5).Text.Replace("'", "''") & "'", dbs, 2, 1)
            If rd.EOF = False Then
                frm_dat_ev.recordatorios(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text)
                frm_dat_ev.ShowDialog()
            End If
            rd.Close()

        ElseIf senT = op9 Then
            rd.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & ListView1.FocusedItem.SubItems(2).Text.Replace("'", "''") & "' and num_part = '" & ListView1.FocusedItem.SubItems(5).Text.Replace("'", "''") & "'", dbs, 2, 1)
            If rd.EOF = False Then
                ' The IP camera list is loaded with False as its third argument; no ShowDialog is
                ' called here.
                Frm_lst_IP.carga_IP(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, False)
            End If
            rd.Close()

        ElseIf senT = op10 Then

            rd.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & ListView1.FocusedItem.SubItems(2).Text.Replace("'", "''") & "' and num_part = '" & ListView1.FocusedItem.SubItems(5).Text.Replace("'", "''") & "'", dbs, 2, 1)
            If rd.EOF = False Then
                frm_dat_ev.est_part(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, (rd.Fields("nom_cuenta").Value).ToString, (rd.Fields("particion").Value).ToString)
                frm_dat_ev.ShowDialog()
            End If
            rd.Close()

        End If

        ' The menu is closed explicitly once the chosen action, including any modal dialog, has
        ' returned.
        ContextMenuStrip1.Close()
        rd = Nothing

    End Sub

End Class
