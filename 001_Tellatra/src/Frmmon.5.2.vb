' Drives the alarm-monitoring form, whose ListView1 holds pending events. busca_falto1 admits a
' new event only if it is not already listed. It then resolves the account's station through rst7
' and rst_est, and either queues the event with temp_dat or, for a station listed in
' deshabilita_est, writes it straight to history with hist_dat. Double-clicking or pressing Enter
' attends the focused event: its temporales row is copied to temporales_bkp, several helpers are
' fed the row, and frm_events opens. Timer2 and bloq_lv are paused during this work. The form
' shares module-level recordsets, the dbs connection, and the fecha_mon and hora_mon strings that
' Activated sets. FormClosed logs the operator's close, queues a frame, deletes this station's
' row, releases every recordset and connection, and ends the process.
Imports ADODB

Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns early when a row already has columns 2, 3, 4, 6 and 7 equal to cuenta, nom_cuenta,
    ''' particion, codigo and tipo, so the same event is not added twice. Otherwise it resolves a
    ''' station code es and routes the event by that code. Errors are shown in a message box and are
    ''' not rethrown, so the caller carries on.
    ''' </summary>
    Private Sub busca_falto1(ByVal cuenta As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal tipo As String, ByVal turno As String, ByVal codigo As String, _
                       ByVal prioridad As Integer, ByVal num_part As String, ByVal receptor As String, ByVal linea As String)
        Dim es As String
        Try
            If ListView1.Items.Count > 0 Then
                Dim i As Integer
                For i = 0 To ListView1.Items.Count - 1
                    If ListView1.Items.Count = i - 1 Then
                        Exit For
                    End If
                    If ListView1.Items(i).SubItems(2).Text = cuenta AndAlso ListView1.Items(i).SubItems(3).Text = nom_cuenta AndAlso ListView1.Items(i).SubItems(4).Text = particion AndAlso ListView1.Items(i).SubItems(6).Text = codigo AndAlso ListView1.Items(i).SubItems(7).Text = tipo Then
                        Exit Sub
                    End If
                Next i
            End If
            ' Requery refreshes rst7 and puts the cursor on the first record, so the forward Find
            ' (direction 1) searches the whole set; the Find stops on the first match or at EOF.
            rst7.Requery()
            rst7.Find("cuenta = '" & cuenta & "'", , 1)
            If Not rst7.EOF Then
                ' es keeps the account's station number only when the account exists, its estacion
                ' is neither null nor empty, and rst_est has that number. For example, an estacion
                ' of '3' with no numero '3' in rst_est gives es = "0".
                If Not IsDBNull(rst7.Fields("estacion").Value) And rst7.Fields("estacion").Value.ToString <> "" Then
                    rst_est.Requery()
                    rst_est.Find("numero = '" & rst7.Fields("estacion").Value.ToString & "'", , 1)
                    If rst_est.EOF Then
                        es = "0"
                    Else
                        es = rst7.Fields("estacion").Value.ToString
                    End If
                Else
                    es = "0"
                End If
            Else
                es = "0"
            End If  'rst7.EOF
            rst_des_est = New ADODB.Recordset
            ' Uses a read-only dynamic cursor (CursorType 2, LockType 1). An empty result means
            ' station es is not disabled.
            rst_des_est.Open("select * from deshabilita_est where numero = '" & Replace(es, "'", "''") & "'", dbs, 2, 1)
            If rst_des_est.EOF = True Then
                ' Queues the event as pending, stamped with the fecha_mon and hora_mon strings
                ' from the last time the form was activated.
                Call temp_dat(cuenta, nom_cuenta, particion, tipo, prioridad, codigo, turno, num_part, es, fecha_mon, hora_mon, "", receptor, linea)
            Else
                ' For a disabled station the event skips the pending list and goes to history as
                ' auto-dispatched. fecha_mon is parsed with "dd/MM/yyyy", the same format that
                ' Activated writes, and hora_mon is parsed with CDate.
                If idioma = "English" Then
                    Call hist_dat(cuenta, num_part, codigo, tipo, prioridad, turno, nom_cuenta, particion, CDate(hora_mon), Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), hora_mon & " - " & operador_trn & " - Automatic Dispatch System - No Procedure Selected Event", receptor, linea)
                Else
                    Call hist_dat(cuenta, num_part, codigo, tipo, prioridad, turno, nom_cuenta, particion, CDate(hora_mon), Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), hora_mon & " - " & operador_trn & " - Despacho Automático del Sistema - Sin Trámite de Evento Seleccionado", receptor, linea)
                End If 'idioma
            End If
            rst_des_est.Close()
        Catch ex As Exception
            MsgBox(ex.Message & " - Busca Falto", , )
            Err.Clear()
        End Try
    End Sub

    Private Sub Frmmon_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Refreshes the shared date and time strings on every activation; busca_falto1 and
        ' FormClosed read them when stamping queued and history records.
        fecha_mon = Format(Now, "dd/MM/yyyy")
        hora_mon = Format(Now, "HH:mm:ss")
    End Sub

    Private Sub Frmmon_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim str As String
        Try
            ' NotClose = False means a real shutdown; when it is True, the rest of this handler
            ' does nothing.
            If NotClose = False Then
                rst12.Requery()
                ' Looks up account '0000' so the close record can carry that account's num_part,
                ' name and partition; when it is absent, fixed maintenance values are used
                ' instead.
                rst12.Find("cuenta_mst = '" & "0000" & "'", , 1)
                If rst12.EOF = True Then
                    If idioma = "English" Then
                        ' Code CIOP with priority "9". Label3 and Label4, joined by " - ", go in
                        ' the slot where busca_falto1 passes turno. Receptor and linea are "0".
                        Call hist_dat("0000", "001", "CIOP", "CLOSE OPERATOR", "9", Label3.Text & " - " & Label4.Text, "MONITORING SYSTEM", "MAINTENANCE", CDate(hora_mon), Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), hora_mon & " - " & operador_trn & " - Automatic Registration System", "0", "0")
                    Else
                        Call hist_dat("0000", "001", "CIOP", "CIERRE DE OPERADOR", "9", Label3.Text & " - " & Label4.Text, "SISTEMA DE MONITOREO", "MANTENIMIENTO", CDate(hora_mon), Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", "0", "0")
                    End If
                Else
                    If idioma = "English" Then
                        Call hist_dat(rst12.Fields("cuenta_mst").Value.ToString, rst12.Fields("num_part").Value.ToString, "CIOP", "CLOSE OPERATOR", "9", Label3.Text & " - " & Label4.Text, rst12.Fields("nom_cuenta").Value.ToString, rst12.Fields("particion").Value.ToString, CDate(hora_mon), Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), hora_mon & " - " & operador_trn & " - Automatic Registration System", "0", "0")
                    Else
                        Call hist_dat(rst12.Fields("cuenta_mst").Value.ToString, rst12.Fields("num_part").Value.ToString, "CIOP", "CIERRE DE OPERADOR", "9", Label3.Text & " - " & Label4.Text, rst12.Fields("nom_cuenta").Value.ToString, rst12.Fields("particion").Value.ToString, CDate(hora_mon), Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", "0", "0")
                    End If
                End If
                ' Queues a frame ending in Chr(20) in receiber_serial with tipo '1' and canal
                ' 'ESTACION'. The next line removes the estaciones row for Label12, the same row
                ' that estaciones() inserts.
                str = "S100[#0000|NCIOP]" & Chr(20)
                dbs.Execute("insert into receiber_serial (trama,tipo,canal) values ('" & str & "','1','ESTACION')")
                dbs.Execute("delete from estaciones where numero = '" & Replace(Label12.Text, "'", "''") & "'")
                cierra_sonidos()
                Application.ExitThread()
                ' Recordsets opened on dbs are closed here, before dbs itself is closed further
                ' down; the references are then set to Nothing.
                rst1.Close()
                rst4.Close()
                rst5.Close()
                rst6.Close()
                rst7.Close()
                rst9.Close()
                rst10.Close()
                rst12.Close()
                rst13.Close()
                rst19.Close()
                rst20.Close()
                rst21.Close()
                rst23.Close()
                rst97.Close()
                rst_est.Close()
                rst_des_est = Nothing
                rst_est = Nothing
                base_ver.Close()
                base_ver = Nothing
                dbs.Close()
                server_rst.Close()
                serv_cn.Close()
                server_rst = Nothing
                serv_cn = Nothing
                rst_recordatorio2 = Nothing
                total_evt = Nothing
                dbs = Nothing
                dbs_H = Nothing
                dbs_b = Nothing
                dbs_v = Nothing
                DBS_H1 = Nothing
                rst1 = Nothing : rst4 = Nothing : rst5 = Nothing : rst6 = Nothing : rst7 = Nothing : rst8 = Nothing : rst9 = Nothing
                rst10 = Nothing : rst12 = Nothing : rst13 = Nothing : rst19 = Nothing : rst20 = Nothing
                rst21 = Nothing : rst22 = Nothing : rst23 = Nothing : rst20 = Nothing : rst53 = Nothing
                rst54 = Nothing : rst55 = Nothing : rst56 = Nothing : rst57 = Nothing : rst58 = Nothing
                rst60 = Nothing : rst61 = Nothing : rst62 = Nothing : rst63 = Nothing : rst64 = Nothing
                rst65 = Nothing : rst66 = Nothing : rst67 = Nothing : rst68 = Nothing : rst69 = Nothing
                rst70 = Nothing : rst71 = Nothing : rst72 = Nothing : rst73 = Nothing : rst74 = Nothing
                rst75 = Nothing : rst76 = Nothing : rst77 = Nothing : rst78 = Nothing : rst80 = Nothing
                rst81 = Nothing : rst82 = Nothing : rst83 = Nothing : rst84 = Nothing : rst85 = Nothing
                rst99 = Nothing : rst97 = Nothing
                ' cerrar_app kills the first running process with that name, then Application.Exit
                ' and End terminate the whole program.
                cerrar_app("Rastreador GPS Gmap Tellatra")
                Application.Exit()
                End
            End If
        Catch exp As Exception
            ' Any failure during shutdown still shows its message and then forces the application
            ' to end.
            MsgBox(exp.Message)
            Err.Clear()
            Application.ExitThread()
            Application.Exit()
            End
        End Try
    End Sub

    ''' <summary>
    ''' Compares each process's ProcessName, which has no file extension, exactly with proceso. It
    ''' stops after the first match, and a failing Kill is ignored. Nothing is returned.
    ''' </summary>
    Private Function cerrar_app(ByVal proceso As String)
        For Each p As Process In System.Diagnostics.Process.GetProcesses
            If Not p Is Nothing Then
                If p.ProcessName.ToString = proceso Then
                    Try
                        p.Kill()
                    Catch ex As Exception
                    End Try
                    Exit For
                End If
            End If
        Next
    End Function

    Private Sub Frmmon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F9 opens the history form modally. Enter attends an event, but only when a row is
        ' selected; ListView1_DoubleClick itself reads FocusedItem, not the selection.
        If e.KeyCode = Keys.F9 Then
            frm_hist.TopLevel = True
            frm_hist.ShowDialog()
        ElseIf e.KeyCode = Keys.Enter Then
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    Call ListView1_DoubleClick(ListView1, Nothing)
                End If
            End If
        ElseIf e.Handled = Not (e.KeyCode = Keys.F10) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
        ' After any key, focus returns to the list and row 0 is selected.
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Adds this workstation's number (Label12) to estaciones unless it is already there. The local
    ''' rst_est shadows the shared one that busca_falto1 uses, so that recordset is untouched.
    ''' </summary>
    Private Sub estaciones()
        Dim rst_est As ADODB.Recordset
        Try
            rst_est = New ADODB.Recordset
            rst_est.Open("select numero from estaciones where numero = '" & Replace(Label12.Text, "'", "''") & "'", dbs, 2, 3)
            If rst_est.EOF Then
                dbs.Execute("insert into estaciones (numero) values ('" & Replace(Label12.Text, "'", "''") & "')")
            End If
            rst_est.Close()
            rst_est = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub


    Private Sub BuscarUsuariosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuscarUsuariosToolStripMenuItem.Click
        ' Like the other menu handlers below, this shows its form modally, then puts focus back on
        ' the list and reselects row 0.
        frm_bscUsr.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items(0).Selected = True
        End If
    End Sub

    Private Sub AdministrarCuentasToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdministrarCuentasToolStripMenuItem.Click
        frm_opclient.TopLevel = True
        frm_opclient.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items(0).Selected = True
        End If
    End Sub

    Private Sub MiscelaneasToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MiscelaneasToolStripMenuItem.Click
        frm_misc.TopLevel = True
        frm_misc.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items(0).Selected = True
        End If
    End Sub

    Private Sub ReportesDeBitácoraToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportesDeBitácoraToolStripMenuItem.Click
        frm_rep_bit.TopLevel = True
        frm_rep_bit.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items(0).Selected = True
        End If
    End Sub

    Private Sub DesactivarCuentasToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DesactivarCuentasToolStripMenuItem.Click
        frm_desh.TopLevel = True
        frm_desh.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Attends the focused event. Timer2 is stopped, bloq_lv is set to 1 and the list is disabled
    ''' so that no refresh changes the rows mid-operation. The temporales row is then re-read,
    ''' because another station may already have removed it.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Dim rst_evts As New ADODB.Recordset
        Try
            If ListView1.Items.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor
                Timer2.Stop()
                bloq_lv = 1
                ListView1.Enabled = False
                ' Column 9 of the list row holds the temporales indice. LockType 3 opens the row
                ' with optimistic locking.
                rst_evts.Open("select * from temporales where indice = '" & Replace(Me.ListView1.FocusedItem.SubItems(9).Text, "'", "''") & "'", dbs, 2, 3)
                If Not rst_evts.EOF Then
                    Try
                        ' Copies the row to temporales_bkp with reg_estacion 'True', doubling
                        ' quotes in each value. A failed insert is swallowed so that attention
                        ' still proceeds.
                        dbs.Execute("INSERT INTO temporales_bkp " _
                                        & "(indice,fecha,hora,cuenta_mst,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,color,receptor,linea,reg_estacion)" _
                                        & " VALUES" _
                                        & "('" & Replace(rst_evts.Fields("indice").Value.ToString, "'", "''") & "','" & Replace(rst_evts.Fields("fecha").Value.ToString, "'", "''") & "','" & Replace(rst_evts.Fields("hora").Value.ToString, "'", "''") & "','" & Replace(rst_evts.Fields("cuenta_mst").Value.ToString, "'", "''") & "'," _
                                        & "'" & Replace(rst_evts.Fields("nom_cuenta").Value.ToString, "'", "''") & "','" & Replace(rst_evts.Fields("particion").Value.ToString, "'", "''") & "','" & Replace(rst_evts.Fields("tipo").Value.ToString, "'", "''") & "'," _
                                        & "'" & Replace(rst_evts.Fields("prioridad").Value.ToString, "'", "''") & "','" & Replace(rst_evts.Fields("codigo").Value.ToString, "'", "''") & "','" & Replace(rst_evts.Fields("descripcion").Value.ToString, "'", "''") & "'," _
                                        & "'" & Replace(rst_evts.Fields("num_part").Value.ToString, "'", "''") & "','" & Replace(rst_evts.Fields("color").Value.ToString, "'", "''") & "','" & Replace(rst_evts.Fields("receptor").Value.ToString, "'", "''") & "'," _
                                        & "'" & Replace(rst_evts.Fields("linea").Value.ToString, "'", "''") & "','True')", , 1)
                    Catch ex As Exception
                        Err.Clear()
                    End Try
                    ' The helpers run in this order: recordatorios for the account, limpia_evt,
                    ' ini_evt with the row, then iguales with the row's identity, an integer
                    ' priority, a Double indice and the recordset. All of them read rst_evts
                    ' before it is closed.
                    recordatorios(rst_evts.Fields("cuenta_mst").Value.ToString, rst_evts.Fields("nom_cuenta").Value.ToString)
                    limpia_evt()
                    ini_evt(rst_evts)
                    Call iguales(rst_evts.Fields("cuenta_mst").Value.ToString, rst_evts.Fields("nom_cuenta").Value.ToString, rst_evts.Fields("particion").Value.ToString, rst_evts.Fields("num_part").Value.ToString, CInt(rst_evts.Fields("prioridad").Value.ToString), rst_evts.Fields("codigo").Value.ToString, rst_evts.Fields("tipo").Value.ToString, CDbl(rst_evts.Fields("indice").Value), rst_evts)
                    rst_evts.Close()
                    rst_evts = Nothing
                    ' The timer, bloq_lv, cursor and list are restored before frm_events is shown
                    ' modally.
                    Timer2.Start()
                    bloq_lv = 0
                    Me.Cursor = Cursors.Default
                    ListView1.Enabled = True
                    frm_events.TopLevel = True
                    frm_events.ShowDialog()
                    ListView1.Focus()
                    If Me.ListView1.Items.Count > 0 Then
                        Me.ListView1.Items(0).Selected = True
                    End If
                    Exit Sub
                Else
                    ' A missing row means another user attended the event. The recordset is
                    ' closed, the list re-enabled and a warning shown, then control falls through
                    ' to restart Timer2.
                    rst_evts.Close()
                    ListView1.Enabled = True
                    If idioma = "English" Then
                        MsgBox("The Event was Attended by Another User", MsgBoxStyle.Exclamation, )
                    Else
                        MsgBox("El Evento fue atendido por otro usuario", MsgBoxStyle.Exclamation, )
                    End If
                End If
            End If
            bloq_lv = 0
            Timer2.Start()
            Me.Cursor = Cursors.Default
            Exit Sub
        Catch ex As Exception
            ' On error, closes rst_evts if it is open, clears any Filter on rst12, rst10 and rst6,
            ' re-enables the list, restarts the timer and reports the message.
            Timer2.Stop()
            Err.Clear()
            If Not rst_evts Is Nothing Then
                If rst_evts.State > 0 Then
                    rst_evts.Close()
                End If
                rst_evts = Nothing
            End If
            rst12.Filter = ""
            rst10.Filter = ""
            rst6.Filter = ""
            ListView1.Enabled = True
            Timer2.Start()
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message & " - Atención de Eventos", MsgBoxStyle.Information, )
            Err.Clear()
        End Try
        ' Reached after the Catch block, so bloq_lv also returns to 0 on the error path.
        bloq_lv = 0
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        ' Setting NotClose to False makes FormClosed run the full logging and shutdown path.
        NotClose = False
        Me.Close()
    End Sub

    Private Sub Frmmon_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub

    ''' <summary>
    ''' Rebuilds ComboBox1 from rst21's nombre values, with an empty first entry; null names are
    ''' skipped. Requery starts from the first record, and the loop leaves rst21 at EOF.
    ''' </summary>
    Private Sub carga_cb_filtro()
        rst21.Requery()
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("")
        Do While Not rst21.EOF
            If Not IsDBNull(rst21.Fields("nombre").Value) Then
                ComboBox1.Items.Add(rst21.Fields("nombre").Value.ToString)
            End If
            rst21.MoveNext()
        Loop
    End Sub

End Class
