' Frmmon's menu, button, timer and checkbox handlers drive a monitoring window built around the
' event list ListView1. Menu items open other forms, either modally (TopLevel set, then
' ShowDialog) or modelessly with Show, and several return focus to ListView1's first row
' afterward. Two buttons toggle mutually exclusive panels, GroupBox2 and GroupBox3, through shared
' flags filtrar_n/filtrar_evento and omitir_n/omitir_evento, clearing ListView1 when a rule
' changes. Timers poll stations, play an alert sound picked by the first row, show the row count
' of temporales and sync the clock while writing a marker row. All database work goes through the
' shared ADODB connection dbs and the recordset rst21.
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports ADODB
Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Logs an operator change through hist_dat_id, then hides this form and shows frmpass. The
    ''' texts are in English or Spanish depending on idioma, while the codes "CIOP" and "9" are the
    ''' same in both languages.
    ''' </summary>
    Private Sub CambioDeOperadorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambioDeOperadorToolStripMenuItem.Click
        Try
            Dim num_cue As New ADODB.Recordset
            ' When master account '0000' has no partition row, the fixed account '0000', partition
            ' '001' and generic system names are logged instead. Otherwise the fields come from
            ' the first matching row only.
            num_cue.Open("select * from particiones where cuenta_mst = '0000'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If num_cue.EOF Then
                If idioma = "English" Then
                    hist_dat_id("0000", "001", "CIOP", "CHANGE OF OPERATOR", "9", Label3.Text & " - " & Label4.Text, "MONITORING SYSTEM", "MAINTENANCE", hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " -  Automatic Registration System", "0", "0", "")
                Else
                    hist_dat_id("0000", "001", "CIOP", "CAMBIO DE OPERADOR", "9", Label3.Text & " - " & Label4.Text, "SISTEMA DE MONITOREO", "MANTENIMIENTO", hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", "0", "0", "")
                End If
            Else
                If idioma = "English" Then
                    hist_dat_id(num_cue.Fields("cuenta_mst").Value.ToString(), num_cue.Fields("num_part").Value.ToString(), "CIOP", "CHANGE OF OPERATOR", "9", Label3.Text & " - " & Label4.Text, num_cue.Fields("nom_cuenta").Value.ToString, num_cue.Fields("particion").Value.ToString, hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " -  Automatic Registration System", "0", "0", "")
                Else
                    hist_dat_id(num_cue.Fields("cuenta_mst").Value.ToString(), num_cue.Fields("num_part").Value.ToString(), "CIOP", "CAMBIO DE OPERADOR", "9", Label3.Text & " - " & Label4.Text, num_cue.Fields("nom_cuenta").Value.ToString, num_cue.Fields("particion").Value.ToString, hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", "0", "0", "")
                End If
            End If
            num_cue.Close()
            num_cue = Nothing
            ' The flags are set before Me.Hide and frmpass.Show, so any handler those calls
            ' trigger already sees the new values.
            bt_cancel = 1
            NotClose = False
            Me.Hide()
            frmpass.Show()
        Catch ex As Exception
            ' A failure at any step, including the query, shows the message and skips the hide, so
            ' the operator stays on this form.
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

   
    ''' <summary>
    ''' Timer2 only delegates to estaciones on each tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        estaciones()
    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Try
            ' Only the first row's text chooses the sound. For example, "3" plays s3.wav from the
            ' tellatra folder under %APPDATA%. Any text other than "1" to "6" plays nothing.
            If ListView1.Items.Count > 0 Then
                If ListView1.Items(0).Text = "1" Then
                    My.Computer.Audio.Play(Environ("appdata") & "\tellatra\s1.wav")
                ElseIf ListView1.Items(0).Text = "2" Then
                    My.Computer.Audio.Play(Environ("appdata") & "\tellatra\s2.wav")
                ElseIf ListView1.Items(0).Text = "3" Then
                    My.Computer.Audio.Play(Environ("appdata") & "\tellatra\s3.wav")
                ElseIf ListView1.Items(0).Text = "4" Then
                    My.Computer.Audio.Play(Environ("appdata") & "\tellatra\s4.wav")
                ElseIf ListView1.Items(0).Text = "5" Then
                    My.Computer.Audio.Play(Environ("appdata") & "\tellatra\s5.wav")
                ElseIf ListView1.Items(0).Text = "6" Then
                    My.Computer.Audio.Play(Environ("appdata") & "\tellatra\s6.wav")
                End If
                
            End If
            ' The count runs on every tick, even when ListView1 is empty. The New Recordset is
            ' replaced at once by the result of Execute (option 1 is adCmdText). Any error, such
            ' as a missing wav file or a closed connection, is swallowed, so the timer keeps
            ' ticking.
            total_evt = New ADODB.Recordset
            total_evt = dbs.Execute("SELECT Count(*) as Total_Filas FROM temporales", , 1)
            Label10.Text = total_evt.Fields("total_filas").Value.ToString()
            total_evt.Close()
            total_evt = Nothing
        Catch ex As Exception
            Err.Clear()
        End Try

    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' NET TIME sets this machine's clock from the server named in campo_srv, with its window
        ' hidden. Shell returns without waiting by default, so registro() and the insert below can
        ' run before the clock has been set. Where NET is missing the failure is ignored, so Load
        ' still goes on to start the list threads and timers.
        Try
            Shell("NET TIME \\" & server_rst.Fields("campo_srv").Value.ToString & " /set /yes", AppWinStyle.Hide)
        Catch ex As Exception
            Err.Clear()
        End Try

        ' registro() runs whether or not NET TIME succeeded.
        registro()

        ' The insert happens only when dbs exists and its State is nonzero, meaning the connection
        ' is open. The row is trama '@', tipo '4', canal 'S1', replica 'False'; the number 4 is
        ' joined into the quoted SQL string.
        If dbs IsNot Nothing Then
            If dbs.State > 0 Then
                dbs.Execute("insert into receiber_serial (trama,tipo,canal,replica) values ('@','" & 4 & "','S1','False')")
            End If
        End If
    End Sub
    ''' <summary>
    ''' The log form opens modelessly, so the selection of ListView1's first row happens right away,
    ''' while that form is still showing.
    ''' </summary>
    Private Sub BitácoraDeNovedadesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitácoraDeNovedadesToolStripMenuItem.Click
        frm_Bitacora.Show()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items(0).Selected = True
        End If
    End Sub
   
    ''' <summary>
    ''' ShowDialog blocks until frm_tabla closes, so focus and the first-row selection return to the
    ''' event list only afterward. The same pattern repeats for the account, board and history forms
    ''' below.
    ''' </summary>
    Private Sub TablasDeEventosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TablasDeEventosToolStripMenuItem.Click
        frm_tabla.TopLevel = True
        frm_tabla.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items(0).Selected = True
        End If
    End Sub

    Private Sub MonitoreoDeAlarmasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonitoreoDeAlarmasToolStripMenuItem.Click
        ' Opened modelessly. Any failure is ignored without a message.
        Try
            frm_repf.Show()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
   
    ''' <summary>
    ''' This handler has no Handles clause and an empty body, so nothing calls it here.
    ''' </summary>
    Private Sub PuertrodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub EstadoDeCuentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstadoDeCuentasToolStripMenuItem.Click
        Frm_ctr_aper_cie.TopLevel = True
        Frm_ctr_aper_cie.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then ListView1.Items(0).Selected = True
    End Sub

    Private Sub PizarraDigitalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PizarraDigitalToolStripMenuItem.Click
        Frm_averia.TopLevel = True
        Frm_averia.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then ListView1.Items(0).Selected = True
    End Sub

    Private Sub UltimosHistoricosDeLasCuentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltimosHistoricosDeLasCuentasToolStripMenuItem.Click
        Frm_est_hst.TopLevel = True
        Frm_est_hst.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then ListView1.Items(0).Selected = True
    End Sub

    ''' <summary>
    ''' Toggles ListView1 between Details and Tile. The button text names the view the next click
    ''' will switch to. If ListView1 is in any other view, neither branch matches and nothing
    ''' changes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListView1.View = View.Details Then
            ListView1.View = View.Tile
            If idioma = "English" Then
                Button1.Text = "View Details"
            Else
                Button1.Text = "Vista Detalles"
            End If
        ElseIf ListView1.View = View.Tile Then
            ListView1.View = View.Details
            If idioma = "English" Then
                Button1.Text = "Mosaic View"
            Else
                Button1.Text = "Vista Mosaico"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only a non-empty choice turns the filter on. Picking the blank first entry that
    ''' carga_cb_filtro adds leaves the current state as it is. Clearing ListView1 drops the rows
    ''' shown under the old rule.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If ComboBox1.Text <> "" Then
            filtrar_evento = ComboBox1.Text
            ListView1.Items.Clear()
            filtrar_n = 1
        End If
    End Sub
    ''' <summary>
    ''' Acts only while the filter is on. The category defaults to the localized "Unclassified" text
    ''' unless ComboBox2 has text. It is passed with suffix b and CheckBox1's state to
    ''' Frm_enlace.enlaces_cta, after four empty strings, before that form is shown modally.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If filtrar_n = 1 Then
            Dim a As String = ""
            Dim b As String = ""
            If idioma = "English" Then
                a = "Unclassified"
                b = " - Automatic Registration System by filter"
            Else
                a = "Sin Clasificar"
                b = " -  Registro Automático del Sistema por filtrado "
            End If

            If ComboBox2.Text <> "" Then a = ComboBox2.Text
            Frm_enlace.enlaces_cta("", "", "", "", CheckBox1.Checked, a, b)
            Frm_enlace.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Opening GroupBox2 first hides GroupBox3 and resets omitir_n, though omitir_evento keeps its
    ''' text. Closing GroupBox2 clears both filter values.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If GroupBox2.Visible = False Then
            If GroupBox3.Visible = True Then
                GroupBox3.Visible = False
                omitir_n = 0
            End If
            carga_cb_filtro()
            GroupBox2.Visible = True
        Else
            GroupBox2.Visible = False
            filtrar_evento = ""
            filtrar_n = 0
        End If
    End Sub

    ''' <summary>
    ''' Requery reloads rst21 and puts it at its first row. Both loaders read to EOF, so each one
    ''' depends on that rewind. Null names are skipped, and the blank first entry lets the user
    ''' choose nothing.
    ''' </summary>
    Private Sub carga_cb_filtro()
        rst21.Requery()
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("")
        Do While rst21.EOF = False
            If IsDBNull(rst21.Fields("nombre").Value) = False Then
                ComboBox1.Items.Add(rst21.Fields("nombre").Value.ToString)
            End If
            rst21.MoveNext()
        Loop
    End Sub
    ''' <summary>
    ''' Fills ListView2 the same way as the combo loader, but with no blank entry.
    ''' </summary>
    Private Sub carga_lv_filtro()
        rst21.Requery()
        ListView2.Items.Clear()
        Do While rst21.EOF = False
            If IsDBNull(rst21.Fields("nombre").Value) = False Then
                ListView2.Items.Add(rst21.Fields("nombre").Value.ToString)
            End If
            rst21.MoveNext()
        Loop
    End Sub
    ''' <summary>
    ''' This event also fires on deselection. FocusedItem can be Nothing when no item has focus, and
    ''' the exception that follows is swallowed by the Catch.
    ''' </summary>
    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
        Try
            If ListView2.Items.Count > 0 Then
                omitir_evento = ListView2.FocusedItem.Text
                ListView1.Items.Clear()
                omitir_n = 1
            End If
        Catch ex As Exception
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Shows Frm_state modelessly.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Frm_state.Show()
    End Sub

    ''' <summary>
    ''' Opened modally, but focus is not returned to ListView1 afterward.
    ''' </summary>
    Private Sub BastonesGPRSEBSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BastonesGPRSEBSToolStripMenuItem.Click
        frm_batones.TopLevel = True
        frm_batones.ShowDialog()
    End Sub

    
    ''' <summary>
    ''' Any error opening the form is shown to the user.
    ''' </summary>
    Private Sub AuditoriaDeMantenimientoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditoriaDeMantenimientoToolStripMenuItem.Click
        Try
            Frm_mantenimiento_list.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ControlVigilanciaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlVigilanciaToolStripMenuItem.Click
        Try
            Frm_Vig_Registros.Show()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors Button4: opening GroupBox3 hides GroupBox2 and clears filtrar_evento and filtrar_n.
    ''' Closing GroupBox3 clears both omit values.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If GroupBox3.Visible = False Then
            If GroupBox2.Visible = True Then
                GroupBox2.Visible = False
                filtrar_evento = ""
                filtrar_n = 0
            End If
            carga_lv_filtro()
            GroupBox3.Visible = True
        Else
            GroupBox3.Visible = False
            omitir_evento = ""
            omitir_n = 0
        End If
    End Sub
    ''' <summary>
    ''' Opened modally, and ListView1 is not refocused afterward.
    ''' </summary>
    Private Sub PollingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PollingToolStripMenuItem.Click
        frm_polling.TopLevel = True
        frm_polling.ShowDialog()

    End Sub

    ''' <summary>
    ''' These two context-menu handlers have empty bodies.
    ''' </summary>
    Private Sub ContextMenuStrip1_BeginDrag(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1.BeginDrag

    End Sub


    Private Sub ContextMenuStrip1_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1.LocationChanged

    End Sub

    ''' <summary>
    ''' ver_estaciones flips between 0 and 1, and the button text names what the next click will do.
    ''' Any other value is left unchanged.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ver_estaciones = 0 Then
            ver_estaciones = 1
            If idioma = "English" Then
                Button2.Text = "Hide Stations"
            Else
                Button2.Text = "Ocultar Estaciones"
            End If
        ElseIf ver_estaciones = 1 Then
            ver_estaciones = 0
            If idioma = "English" Then
                Button2.Text = "View All"
            Else
                Button2.Text = "Ver Todo"
            End If
            
        End If
    End Sub

    ''' <summary>
    ''' Opened modally. Errors are cleared and then shown.
    ''' </summary>
    Private Sub DispositivosGPSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DispositivosGPSToolStripMenuItem.Click
        Try
            Frm_dispositivos.TopLevel = True
            Frm_dispositivos.ShowDialog()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the GPS devices item.
    ''' </summary>
    Private Sub RegistroEquiposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistroEquiposToolStripMenuItem.Click
        Try
            frm_equipos.TopLevel = True
            frm_equipos.ShowDialog()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

   
    ''' <summary>
    ''' Only unchecking does anything. Each open form whose Name contains "pop_up_frm" is checked
    ''' against vt_pop_up by the number that Val reads from the first four characters of its name.
    ''' For example, a name starting "0012" queries indice_vt = '12'. Val stops at the first
    ''' character that is not a digit.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = False Then
            Dim rst2 As New Recordset
            Try
                ' A copy of the list: closing a pop-up takes it out of OpenForms.
                For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If InStr(frm.Name, "pop_up_frm") > 0 Then
                        rst2 = New Recordset
                        rst2.Open("select indice_vt from vt_pop_up where indice_vt = '" & Val(Strings.Left(frm.Name, 4)) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                        If rst2.EOF = False Then
                            ' The form is handed to appendtext only when a matching vt_pop_up row
                            ' exists. Forms with no row are left open.
                            Delegates_pop_up_cam.close_frm_pop_up.container_pop_up.appendtext(frm)
                        End If
                        ' Each iteration closes its own recordset, so at most one is open at a
                        ' time.
                        If rst2 IsNot Nothing Then
                            If rst2.State > 0 Then rst2.Close()
                            rst2 = Nothing
                        End If
                    End If
                Next
            Catch ex As Exception
                ' One failure ends the whole loop, so later pop-ups are not checked. The recordset
                ' still open at that moment is closed here.
                Err.Clear()
                If rst2 IsNot Nothing Then
                    If rst2.State > 0 Then
                        rst2.Close()
                    End If
                    rst2 = Nothing
                End If
            End Try
        End If

    End Sub
End Class
