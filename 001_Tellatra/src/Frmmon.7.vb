' Records monitoring events and handles the main monitoring form's lifecycle, using ADODB with
' positional "?" parameters for most queries. A new alarm is first checked against the rows
' already in ListView1, and the account's station is resolved through rst7 and rst_est. The alarm
' is then queued in temporales, or, when its station is listed in deshabilita_est, written
' straight to history. Double-clicking or pressing Enter on a row loads its temporales record,
' copies it to temporales_bkp and opens frm_events. The shared timestamps fecha_mon and hora_mon
' are refreshed each time the form is activated. Choosing Salir logs an operator-close event,
' removes this workstation from estaciones and closes the form-level recordsets and connections
' before exiting.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Management
Imports System.Data.SqlClient
Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a non-query command whose "?" placeholders are filled by position. The count and order
    ''' of valores must match the placeholders. Every value is converted to text and bound as
    ''' adVarWChar, so numeric columns get strings and the database converts them. A value of
    ''' Nothing is sent as an empty string, not as NULL.
    ''' </summary>
    Private Sub ejec_param(ByVal cn As ADODB.Connection, ByVal sql As String, ByVal ParamArray valores() As Object)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        cmd.CommandText = sql
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        For Each valor As Object In valores
            Dim texto As String = If(valor Is Nothing, "", valor.ToString)
            ' The declared size is the text length, raised to 1 for empty text so the parameter
            ' always has a positive size. For example, prioridad 3 becomes "3" with size 1, and ""
            ' is also bound with size 1.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(texto.Length, 1), texto))
        Next
        cmd.Execute()
    End Sub

    ''' <summary>
    ''' Binds parameters the same way as ejec_param, then opens a recordset with the caller's cursor
    ''' and lock types. The caller owns the returned recordset and must close it.
    ''' </summary>
    Private Function abre_param(ByVal cn As ADODB.Connection, ByVal sql As String, ByVal cursor As ADODB.CursorTypeEnum, ByVal bloqueo As ADODB.LockTypeEnum, ByVal ParamArray valores() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        cmd.CommandText = sql
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        For Each valor As Object In valores
            Dim texto As String = If(valor Is Nothing, "", valor.ToString)
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(texto.Length, 1), texto))
        Next
        Dim rs As New ADODB.Recordset
        ' The connection argument is left as Type.Missing because the command already carries the
        ' connection in ActiveConnection.
        rs.Open(cmd, Type.Missing, cursor, bloqueo)
        Return rs
    End Function

    ''' <summary>
    ''' Appends one row to the historia table in the bit_Tellatra schema, using its own connection
    ''' dbs_bit rather than the main dbs connection. The schema is created if it is absent, and the
    ''' table is created on first use. The date and time are stored as text: a time of 2:07:09 PM
    ''' becomes "14:07:09". Any failure, including a second failed schema check, drops the row
    ''' without showing a message.
    ''' </summary>
    Public Sub bitc_dat_e(ByVal cuenta As String,
                            ByVal num_part As String,
                            ByVal codigo As String,
                            ByVal tipo As String,
                            ByVal prioridad As Integer,
                            ByVal descripcion As String,
                            ByVal nom_cuenta As String,
                            ByVal particion As String,
                            ByVal comentario As String, ByVal hora_d As Date, ByVal fecha_d As Date, ByVal estacion As String)
        Dim fecha_dba As String
        Dim hora_dba As String
        fecha_dba = Format(fecha_d, "yyyy-MM-dd")
        hora_dba = Format(hora_d, "HH:mm:ss")

        ' rst55 is a form-level recordset, so it is closed here if it is open. A State above zero
        ' means the recordset is not closed.
        If rst55.State > 0 Then
            rst55.Close()
        End If

        Dim dbs_bit As New ADODB.Connection
        Dim gdbn As String
        Dim base_rs As ADODB.Recordset


        Try
            ' The account stored in the row is the value returned by val_cuenta, not the raw
            ' argument.
            cuenta = val_cuenta(cuenta)
            gdbn = "bit_Tellatra"

            ' A failed schema query closes base_ver, calls base_datver to reconnect and tries once
            ' more; a second failure goes to the outer Catch.
            Dim intentos As Integer = 0
            Do
                Try
                    base_rs = New ADODB.Recordset
                    ' The schema check runs on the shared base_ver connection against the schemata
                    ' catalog. An empty result (EOF) means the schema does not exist yet.
                    base_rs.Open("select schema_name from schemata WHERE schema_name = '" & gdbn & "'", base_ver, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                    If base_rs.EOF Then
                        ' When the schema is missing it is created first, and dbs_bit is connected
                        ' only if crear_basdat returns True. Otherwise dbs_bit stays unopened and
                        ' the CREATE TABLE below fails into the outer Catch.
                        If crear_basdat(base_ver, gdbn) Then
                            If carga_db(dbs_bit, gdbn) Then
                            End If
                        End If
                    Else
                        ' When the schema exists, the connection is opened without checking the
                        ' result of carga_db.
                        carga_db(dbs_bit, gdbn)
                    End If
                    base_rs.Close()
                    base_rs = Nothing
                    Exit Do
                Catch ex As Exception
                    ' Releases base_rs and base_ver before base_datver rebuilds base_ver, so the
                    ' retry starts from a fresh connection.
                    If Not IsNothing(base_rs) Then
                        If base_rs.State > 0 Then
                            base_rs.Close()
                        Else
                            base_rs = Nothing
                        End If
                    End If
                    Err.Clear()
                    If Not IsNothing(base_ver) Then
                        If base_ver.State > 0 Then
                            base_ver.Close()
                        Else
                            base_ver = Nothing
                        End If
                    End If
                    base_datver()
                    intentos += 1
                    ' On the second pass, the exception is rethrown to the outer Catch, which
                    ' discards the event.
                    If intentos > 1 Then Throw
                End Try
            Loop

            ' The table is created on first use in the bit_Tellatra schema. The insert below lists
            ' 13 columns matched by 13 values, and the operator comes from Label3.Text.
            dbs_bit.Execute("CREATE TABLE if not exists  historia (fecha  VARCHAR(255) NULL,hora  TIME  NULL,nombre  VARCHAR(255)  NULL,particion  VARCHAR(255)  NULL,tipo  VARCHAR(255)  NULL,codigo  VARCHAR(255)  NULL,id serial,descripcion  VARCHAR(1000)  NULL,comentario  VARCHAR(1000)  NULL,num_part  VARCHAR(255)  NULL,cuenta_mst  VARCHAR(255)  NULL,prioridad  VARCHAR(255)  NULL,estacion  VARCHAR(15)  NULL,opr  VARCHAR(255)  NULL)")
            ' The values follow the column list one by one: cuenta goes to cuenta_mst, fecha_dba
            ' to fecha, and Label3.Text to opr last. The integer prioridad is bound as text into a
            ' VARCHAR column.
            ejec_param(dbs_bit, "INSERT INTO historia (cuenta_mst,fecha,prioridad,hora,nombre,particion,tipo,codigo,descripcion,num_part,comentario,estacion,opr) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?)", cuenta, fecha_dba, prioridad, hora_dba, nom_cuenta, particion, tipo, codigo, descripcion, num_part, comentario, estacion, Label3.Text)

            dbs_bit.Close()
            dbs_bit = Nothing

        Catch ex As Exception
            ' If dbs_bit was never opened, its State is 0 and it is left as is. Only an open
            ' connection is closed here.
            If dbs_bit.State > 0 Then
                dbs_bit.Close()
                dbs_bit = Nothing
            End If
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Queues an event in temporales on the main dbs connection. The num_est argument is stored in
    ''' the color column. The hour goes through Date.Parse and is reformatted, so "9:05:00" is
    ''' stored as "09:05:00". The date is re-emitted in the same dd/MM/yyyy pattern it was parsed
    ''' with.
    ''' </summary>
    Public Sub temp_dat(ByVal cuenta As String,
                        ByVal nom_cuenta As String,
                      ByVal particion As String,
                      ByVal tipo As String,
                      ByVal prioridad As Integer,
                      ByVal codigo As String,
                      ByVal descripcion As String,
                      ByVal num_part As String,
                      ByVal num_est As String,
                      ByVal fecha As String,
                      ByVal hora As String,
                      ByVal procedimiento As String,
                      ByVal receptor As String,
                      ByVal linea As String)
        Try
            Dim fecha_de As Date
            Dim hora_de As Date
            ' The date is read as dd/MM/yyyy with the current culture's separator. Text it cannot
            ' parse raises an error, shows a message and inserts no row.
            fecha_de = Date.ParseExact(fecha, "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture)
            ' The time is parsed with the current culture's rules, so accepted formats depend on
            ' the machine's regional settings.
            hora_de = Date.Parse(hora)

            ' Fourteen placeholders match fourteen columns. The position of each argument decides
            ' its column, so procedimiento lands in procedimiento and linea in linea.
            ejec_param(dbs, "INSERT INTO temporales (fecha,hora,cuenta_mst,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,color,procedimiento,receptor,linea) VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?)", Format(fecha_de, "dd/MM/yyyy"), Format(hora_de, "HH:mm:ss"), cuenta, nom_cuenta, particion, tipo, prioridad, codigo, descripcion, num_part, num_est, procedimiento, receptor, linea)
        Catch ex As Exception
            MsgBox(ex.Message & " - Eventos Temporales", MsgBoxStyle.Information)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the particion field of the first matching row in the recordset. With no matching row
    ''' it returns "NO FOUND" when idioma is "English" and "NO ENCONTRADO" otherwise. A null
    ''' particion comes back as an empty string, because DBNull converts to "".
    ''' </summary>
    Friend Function busca_part1(ByVal cuenta As String) As String
        Dim rst As ADODB.Recordset
        rst = abre_param(dbs, "select * from particiones where cuenta_mst = ?", ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic, cuenta)
        If rst.EOF Then
            If idioma = "English" Then
                busca_part1 = "NO FOUND"
            Else
                busca_part1 = "NO ENCONTRADO"
            End If

        Else
            busca_part1 = rst.Fields("particion").Value.ToString
        End If
        rst.Close()
        rst = Nothing
    End Function
    ''' <summary>
    ''' Decides what happens to an incoming alarm. A copy already on screen is ignored. Otherwise
    ''' the alarm is queued for an operator, or logged as automatically dispatched when its station
    ''' is disabled.
    ''' </summary>
    Private Sub busca_falto1(ByVal cuenta As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal tipo As String, ByVal turno As String, ByVal codigo As String, ByVal prioridad As Integer, ByVal num_part As String, ByVal receptor As String, ByVal linea As String)
        Try

            Dim estacion As String

            If ListView1.Items.Count > 0 Then
                For i As Integer = 0 To ListView1.Items.Count - 1
                    If ListView1.Items.Count = i - 1 Then Exit For
                    ' A row counts as a duplicate when it matches on account, account name,
                    ' partition, code and type (subitems 2, 3, 4, 6, 7). An alarm that differs
                    ' only in priority or partition number is therefore still dropped.
                    If (ListView1.Items.Item(i).SubItems(2).Text = cuenta) AndAlso
                       (ListView1.Items.Item(i).SubItems(3).Text = nom_cuenta) AndAlso
                       (ListView1.Items.Item(i).SubItems(4).Text = particion) AndAlso
                       (ListView1.Items.Item(i).SubItems(6).Text = codigo) AndAlso
                       (ListView1.Items.Item(i).SubItems(7).Text = tipo) Then
                        Exit Sub
                    End If
                Next
            End If

                ' Requery refreshes rst7 and returns it to its first record, so Find scans every
                ' row. Doubling apostrophes keeps the criterion valid: an account 12'A is searched
                ' as '12''A'.
                rst7.Requery()
                rst7.Find("cuenta = '" & Replace(cuenta, "'", "''") & "'")

                ' The account's station is kept only if that number also exists in rst_est. An
                ' account pointing to station 5 with no matching rst_est row is treated as station
                ' "0", as are a missing account and an empty station.
                If Not rst7.EOF Then
                    If Not IsDBNull(rst7.Fields("estacion").Value) And rst7.Fields("estacion").Value.ToString <> "" Then
                        rst_est.Requery()
                        rst_est.Find("numero = '" & Replace(rst7.Fields("estacion").Value.ToString, "'", "''") & "'")
                        If rst_est.EOF Then
                            estacion = "0"
                        Else
                            estacion = rst7.Fields("estacion").Value.ToString
                        End If
                    Else
                        estacion = "0"
                    End If
                Else
                    estacion = "0"
                End If


            ' No row in deshabilita_est for the station means the alarm is queued through
            ' temp_dat. A matching row sends it straight to history through hist_dat_id, so it
            ' never reaches the pending list.
            rst_des_est = abre_param(dbs, "select * from deshabilita_est where numero = ?", ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly, estacion)
            If rst_des_est.EOF Then
                ' turno is passed in temp_dat's descripcion position. The station number goes into
                ' the color column. fecha_mon and hora_mon are the values captured at the form's
                ' last activation.
                Call temp_dat(cuenta, nom_cuenta, particion, tipo, prioridad, codigo, turno, num_part, estacion, fecha_mon, hora_mon, "", receptor, linea)
            Else
                If idioma = "English" Then
                    ' The history comment is built as "hora - operator - Automatic Dispatch System
                    ' - No Procedure Selected Event", or the Spanish equivalent when idioma is not
                    ' "English".
                    hist_dat_id(cuenta, num_part, codigo, tipo, prioridad, turno, nom_cuenta, particion, hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " - " & "Automatic Dispatch System" & " - " & "No Procedure Selected Event", receptor, linea, "")
                Else
                    hist_dat_id(cuenta, num_part, codigo, tipo, prioridad, turno, nom_cuenta, particion, hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " - " & "Despacho Automático del Sistema" & " - " & "Sin Trámite de Evento Seleccionado", receptor, linea, "")
                End If

            End If
            ' rst_des_est is a form-level field. It is closed here but keeps its reference until
            ' FormClosed clears it.
            rst_des_est.Close()

        Catch ex As Exception
            MsgBox(ex.Message & " - Busca Falto")
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the shared fecha_mon and hora_mon strings each time the form is activated. These
    ''' strings timestamp automatically dispatched events in busca_falto1 and the close entry in
    ''' FormClosed. A time of 2:07:09 PM is stored as "14:07:09".
    ''' </summary>
    Private Sub Frmmon_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Dim fecha As Date
        fecha = Now
        fecha = fecha.ToUniversalTime
        fecha_mon = Format(fecha.ToLocalTime, "dd/MM/yyyy")

        fecha = Now
        fecha = fecha.ToUniversalTime
        hora_mon = Format(fecha.ToLocalTime, "HH:mm:ss")

    End Sub


    ''' <summary>
    ''' Runs the shutdown sequence only when NotClose is False, which SalirToolStripMenuItem_Click
    ''' sets. Closing the form with NotClose True skips logging and cleanup.
    ''' </summary>
    Private Sub Frmmon_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            If NotClose = False Then
                rst12.Requery()

                ' Requery moves rst12 to its first record, so Find scans all rows. EOF after Find
                ' means no row for account "0000" exists.
                rst12.Find("cuenta_mst = '0000'")

                If rst12.EOF Then
                    If idioma = "English" Then
                        ' Without an account "0000" row, the close event is logged with fixed
                        ' account, partition and name values. The description joins Label3 and
                        ' Label4.
                        hist_dat_id("0000", "001", "CIOP", "CLOSE OPERATOR", "9", Label3.Text & " - " & Label4.Text, "MONITORING SYSTEM", "MAINTENANCE", hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " - " & " Automatic Registration System", "0", "0", "")
                    Else
                        hist_dat_id("0000", "001", "CIOP", "CIERRE DE OPERADOR", "9", Label3.Text & " - " & Label4.Text, "SISTEMA DE MONITOREO", "MANTENIMIENTO", hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " - " & " Registro Automático del Sistema", "0", "0", "")
                    End If

                Else
                    If idioma = "English" Then
                        ' When the "0000" row exists, its account, partition number, name and
                        ' partition are used for the close event.
                        hist_dat_id(rst12.Fields("cuenta_mst").Value.ToString, rst12.Fields("num_part").Value.ToString, "CIOP", "CLOSE OPERATOR", "9", Label3.Text & " - " & Label4.Text, rst12.Fields("nom_cuenta").Value.ToString, rst12.Fields("particion").Value.ToString, hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " - " & " Automatic Registration System", "0", "0", "")
                    Else
                        hist_dat_id(rst12.Fields("cuenta_mst").Value.ToString, rst12.Fields("num_part").Value.ToString, "CIOP", "CIERRE DE OPERADOR", "9", Label3.Text & " - " & Label4.Text, rst12.Fields("nom_cuenta").Value.ToString, rst12.Fields("particion").Value.ToString, hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " - " & " Registro Automático del Sistema", "0", "0", "")

                    End If
                End If

                ' Removes the workstation row that estaciones() registered under the same
                ' Label12.Text number.
                ejec_param(dbs, "delete from estaciones where numero = ?", Label12.Text)

                cierra_sonidos()
                Application.ExitThread()
                rst1.Close()
                rst4.Close()
                rst5.Close()
                rst6.Close()
                rst7.Close()
                rst9.Close()
                rst10.Close()
                rst12.Close()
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

                ' dbs_vigilancia is closed only if it exists and is open, and is cleared either
                ' way.
                If Not IsNothing(dbs_vigilancia) Then
                    If dbs_vigilancia.State > 0 Then
                        dbs_vigilancia.Close()
                    End If
                    dbs_vigilancia = Nothing
                End If

                dbs = Nothing
                dbs_H = Nothing
                dbs_b = Nothing
                dbs_v = Nothing
                DBS_H1 = Nothing

                rst1 = Nothing
                rst4 = Nothing
                rst5 = Nothing
                rst6 = Nothing
                rst7 = Nothing
                rst8 = Nothing
                rst9 = Nothing
                rst10 = Nothing
                rst12 = Nothing
                rst13 = Nothing
                rst19 = Nothing
                rst20 = Nothing
                rst21 = Nothing
                rst22 = Nothing
                rst23 = Nothing
                rst20 = Nothing

                rst53 = Nothing
                rst54 = Nothing
                rst55 = Nothing
                rst56 = Nothing
                rst57 = Nothing
                rst58 = Nothing
                rst60 = Nothing
                rst61 = Nothing
                rst62 = Nothing
                rst63 = Nothing
                rst64 = Nothing
                rst65 = Nothing
                rst66 = Nothing
                rst67 = Nothing
                rst68 = Nothing
                rst69 = Nothing
                rst70 = Nothing
                rst71 = Nothing
                rst72 = Nothing
                rst73 = Nothing
                rst74 = Nothing
                rst75 = Nothing
                rst76 = Nothing
                rst77 = Nothing
                rst78 = Nothing
                rst80 = Nothing
                rst81 = Nothing
                rst82 = Nothing
                rst83 = Nothing
                rst84 = Nothing
                rst85 = Nothing
                rst99 = Nothing

                rst97 = Nothing

                ' Ends the external tracker process by name before the application exits.
                cerrar_app("Rastreador_GPS_Gmap_Tellatra")
                Application.Exit()
                End
            End If
        Catch ex As Exception ' En caso de error 
            ' Any failure during shutdown still shows its message and ends the application.
            MsgBox(ex.Message)
            Err.Clear()

            Application.ExitThread()
            Application.Exit()
            End
        End Try
    End Sub
    ''' <summary>
    ''' Walks the running processes and kills the first one es_proceso matches, then stops looking.
    ''' A process that cannot be killed is ignored.
    ''' </summary>
    Private Function cerrar_app(ByVal proceso As String)

        Dim Proceso1 As Process
        For Each Proceso1 In System.Diagnostics.Process.GetProcesses
            If Not Proceso1 Is Nothing Then
                If es_proceso(Proceso1, proceso) Then
                    Try
                        Proceso1.Kill()
                    Catch ex As Exception
                        'Proceso no puede cerrarse
                    End Try
                    Exit For
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' F9 opens the history dialog modally, and Enter opens the selected row as a double-click
    ''' does. Handled is normally False on entry, so the comparison is True only for F10, and F10
    ''' alone is marked handled. After any key, focus returns to the list and the first row is
    ''' selected.
    ''' </summary>
    Private Sub Frmmon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F9 Then
            frm_hist.TopLevel = True
            frm_hist.ShowDialog()
        ElseIf e.KeyCode = Keys.Enter Then
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ListView1_DoubleClick(ListView1, Nothing)
                End If

            End If
        ElseIf e.Handled <> (e.KeyCode = Keys.F10) Then
            e.Handled = True

        Else
            e.Handled = False
        End If
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items.Item(0).Selected = True
        End If

    End Sub
    ''' <summary>
    ''' Registers this workstation's number (Label12.Text) in estaciones unless it is already there.
    ''' The select-then-insert pair means repeated calls add no duplicate. FormClosed deletes this
    ''' row.
    ''' </summary>
    Private Sub estaciones()
        Try
            Dim rs As ADODB.Recordset
            rs = abre_param(dbs, "select numero from estaciones where numero = ?", ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic, Label12.Text)
            If rs.EOF Then
                ejec_param(dbs, "insert into estaciones (numero) values (?)", Label12.Text)
            End If
            rs.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Like the other menu handlers below, this opens a modal dialog, then returns focus to the
    ''' list and selects the first row so Enter works right away.
    ''' </summary>
    Private Sub BuscarUsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarUsuariosToolStripMenuItem.Click
        frm_bscUsr.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items.Item(0).Selected = True
        End If
    End Sub

    Private Sub AdministrarCuentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdministrarCuentasToolStripMenuItem.Click
        frm_opclient.TopLevel = True
        frm_opclient.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items.Item(0).Selected = True
        End If
    End Sub

    Private Sub MiscelaneasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MiscelaneasToolStripMenuItem.Click

        frm_misc.TopLevel = True
        frm_misc.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items.Item(0).Selected = True
        End If
    End Sub

    Private Sub ReportesDeBitácoraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportesDeBitácoraToolStripMenuItem.Click
        frm_rep_bit.TopLevel = True
        frm_rep_bit.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items.Item(0).Selected = True
        End If
    End Sub

    Private Sub DesactivarCuentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesactivarCuentasToolStripMenuItem.Click
        frm_desh.TopLevel = True
        frm_desh.ShowDialog()
        ListView1.Focus()
        If ListView1.Items.Count > 0 Then
            ListView1.Items.Item(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the focused pending event. Its index is read from subitem 9 and used to reload the row
    ''' from temporales. A missing row means another user already attended the event. Timer2,
    ''' bloq_lv and the list's enabled state are held while the row is processed and restored on
    ''' every path.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Dim rst As ADODB.Recordset
        rst = New ADODB.Recordset
        Try
            If ListView1.Items.Count > 0 Then

                Me.Cursor = Cursors.WaitCursor
                Timer2.Stop()

                bloq_lv = 1
                ListView1.Enabled = False
                ' A list with no focused item raises an exception here. The Catch below then
                ' restores the timer, the list and the cursor.
                rst = abre_param(dbs, "select * from temporales where indice = ?", ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic, ListView1.FocusedItem.SubItems(9).Text)
                If Not rst.EOF Then


                    Try
                        ' The backup row copies the fifteen values as text, with reg_estacion set
                        ' to "True". A failed insert is ignored so that attending the event still
                        ' goes ahead.
                        ejec_param(dbs, "INSERT INTO temporales_bkp (indice,fecha,hora,cuenta_mst,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,color,receptor,linea,reg_estacion) VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", rst.Fields("indice").Value.ToString, rst.Fields("fecha").Value.ToString, rst.Fields("hora").Value.ToString, rst.Fields("cuenta_mst").Value.ToString, rst.Fields("nom_cuenta").Value.ToString, rst.Fields("particion").Value.ToString, rst.Fields("tipo").Value.ToString, rst.Fields("prioridad").Value.ToString, rst.Fields("codigo").Value.ToString, rst.Fields("descripcion").Value.ToString, rst.Fields("num_part").Value.ToString, rst.Fields("color").Value.ToString, rst.Fields("receptor").Value.ToString, rst.Fields("linea").Value.ToString, "True")
                    Catch ex As Exception

                        Err.Clear()
                    End Try

                    ' rst stays open through ini_evt and iguales, which receive it, and is closed
                    ' only after iguales returns.
                    Call recordatorios(rst.Fields("cuenta_mst").Value.ToString, rst.Fields("nom_cuenta").Value.ToString)
                    limpia_evt()
                    ini_evt(rst)
                    Call iguales(rst.Fields("cuenta_mst").Value.ToString, rst.Fields("nom_cuenta").Value.ToString, rst.Fields("particion").Value.ToString, rst.Fields("num_part").Value.ToString, rst.Fields("prioridad").Value.ToString, rst.Fields("codigo").Value.ToString, rst.Fields("tipo").Value.ToString, rst.Fields("descripcion").Value.ToString, rst.Fields("indice").Value, rst)
                    rst.Close()
                    rst = Nothing
                    ' The timer, lock and list are restored before the modal frm_events dialog
                    ' opens, so they are not held while the dialog is shown.
                    Timer2.Start()
                    bloq_lv = 0
                    Me.Cursor = Cursors.Default
                    ListView1.Enabled = True
                    frm_events.TopLevel = True
                    frm_events.ShowDialog()
                    ListView1.Focus()
                    If ListView1.Items.Count > 0 Then
                        ListView1.Items.Item(0).Selected = True
                    End If
                    Exit Sub
                Else
                    rst.Close()
                    ListView1.Enabled = True
                    If idioma = "English" Then
                        MsgBox("The Event was Attended by Another User", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("El Evento fue atendido por otro usuario", MsgBoxStyle.Exclamation)
                    End If
                End If
            End If

            bloq_lv = 0
            Timer2.Start()
            Me.Cursor = Cursors.Default
            Exit Sub
        Catch ex As Exception
            ' Clears the filters on the shared recordsets rst12, rst10 and rst6, so a failure part
            ' way through leaves none of them filtered.
            Timer2.Stop()

            Err.Clear()
            If rst.State > 0 Then
                rst.Close()
                rst = Nothing
            End If
            rst12.Filter = ""
            rst10.Filter = ""
            rst6.Filter = ""

            ListView1.Enabled = True
            Timer2.Start()
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message & " - Atención de Eventos", MsgBoxStyle.Information)
            Err.Clear()

        End Try
        ' Resets bloq_lv after the Catch path. The successful and not-found paths exit earlier
        ' with it already reset.
        bloq_lv = 0
    End Sub

    ''' <summary>
    ''' Setting NotClose to False before closing lets FormClosed run the logging and shutdown
    ''' sequence.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        NotClose = False
        Me.Close()

    End Sub

    Private Sub Frmmon_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub

End Class
