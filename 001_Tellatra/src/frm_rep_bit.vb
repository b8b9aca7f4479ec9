' Builds an activity report from the "historia" table, filtered by client, type, station and a
' date/time window, and either shows it in a report viewer or exports it to an .xls file. On load
' the form fills the client and type combo boxes from the shared dbs connection, narrowing clients
' by the station number on Frmmon.Label12 when it is above zero. Button1 checks the date order,
' picks one of eight parameterized queries, and appends parameters in placeholder order.
' DataReport copies the result into a reportviewer table for Frm_reportes. db_reports scans every
' t_* table of another database into the form-level recordset rst1_ado. The idioma setting picks
' English or Spanish messages throughout.
Imports System.IO
Public Class frm_rep_bit
    ''' <summary>
    ''' Holds the form's language strings, applied at the start of Load.
    ''' </summary>
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Shared recordset that db_reports appends to; Load replaces it with a fresh instance and
    ''' FormClosed releases it.
    ''' </summary>
    Dim rst1_ado As New ADODB.Recordset
    Dim db_name As String
    Dim db_ch As Integer
    Dim db_ch1 As Integer
    Dim db_file As String
    Dim db_file1 As String
    Dim db_file2 As String
    ''' <summary>
    ''' Walks the recordset from its current position to EOF, so the caller's recordset is left at
    ''' EOF afterwards. Each row becomes a row of the viewer's rpt_bitacora table, and the filled
    ''' viewer is handed to Frm_reportes and shown modally. An empty recordset produces only the
    ''' no-records message.
    ''' </summary>
    Private Sub DataReport(ByVal rst3_ado As ADODB.Recordset)
        If rst3_ado.EOF = False Then
            Try
                Dim rpt_rep_bitacora As New reportviewer

                ' The logo is loaded into the viewer before any rows are added to its table.
                carga_logo(rpt_rep_bitacora)

                ' DataTableCollection returns Nothing for an unknown table name, so a missing
                ' rpt_bitacora table would make NewRow throw and end up in the Catch below.
                Dim dt1 As DataTable = rpt_rep_bitacora.Tables("rpt_bitacora")


                While rst3_ado.EOF = False

                    Dim dr1 As DataRow = dt1.NewRow
                    ' DBNull.ToString gives an empty string, so null columns reach the report as
                    ' empty text rather than raising an error.
                    dr1("fecha") = rst3_ado.Fields("fecha").Value.ToString
                    dr1("hora") = rst3_ado.Fields("hora").Value.ToString
                    dr1("nombre") = rst3_ado.Fields("nombre").Value.ToString
                    dr1("cuenta_mst") = rst3_ado.Fields("cuenta_mst").Value.ToString
                    dr1("num_part") = rst3_ado.Fields("num_part").Value.ToString
                    dr1("tipo") = rst3_ado.Fields("tipo").Value.ToString
                    dr1("descripcion") = rst3_ado.Fields("descripcion").Value.ToString
                    dr1("codigo") = rst3_ado.Fields("codigo").Value.ToString
                    dr1("comentario") = rst3_ado.Fields("comentario").Value.ToString
                    dr1("opr") = rst3_ado.Fields("opr").Value.ToString

                    dt1.Rows.Add(dr1)
                    rst3_ado.MoveNext()
                End While

                ' The viewer opens only when rows were copied; otherwise the same no-records
                ' message as the outer Else is shown.
                If dt1 IsNot Nothing Then
                    If dt1.Rows.Count > 0 Then
                        Frm_reportes.cargar_bitacora(rpt_rep_bitacora)
                        Frm_reportes.TopLevel = True

                        ' ShowDialog blocks until the report window closes, so Button1 closes the
                        ' recordset and connection only after the user is done with the report.
                        Frm_reportes.ShowDialog()
                    Else
                        If idioma = "English" Then

                            MsgBox("There Is no Registration for the Report", MsgBoxStyle.Exclamation)
                        Else

                            MsgBox("No Existen Registros del Reporte", MsgBoxStyle.Exclamation)
                        End If

                    End If
                End If


            Catch ex As Exception
                ' Any error is shown and swallowed; Err.Clear also resets the legacy Err object so
                ' later checks of it do not see this failure.
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                Err.Clear()
            End Try
        Else
            If idioma = "English" Then

                MsgBox("There is no Registration for the Report", MsgBoxStyle.Exclamation)


            Else

                MsgBox("No Existen Registros del Reporte", MsgBoxStyle.Exclamation)

            End If

        End If
    End Sub
    ''' <summary>
    ''' Opens the database named by db_file through carga_db, lists its base tables, keeps those
    ''' whose names match t_*, and scans each one in full. Rows inside the picker window are
    ''' appended to rst1_ado via AddNew. Dates are compared as yyyy/MM/dd strings and times as
    ''' HH:mm:ss strings, so plain string order matches chronological order.
    ''' </summary>
    Private Sub db_reports(ByVal db_file As String)
        Dim rst1_dbf As New ADODB.Recordset

        Dim db1_dbf As New ADODB.Connection

        Dim rst2_dbf As New ADODB.Recordset
        Try

            carga_db(db1_dbf, db_file)

            ' The restriction array is catalog, schema, table name and table type, so only tables
            ' of type "Table" are returned, not views or system tables.
            rst2_dbf = db1_dbf.OpenSchema(ADODB.SchemaEnum.adSchemaTables, New Object() {Nothing, Nothing, Nothing, "Table"})
            rst2_dbf.Filter = "table_name like 't_*' "

            While rst2_dbf.EOF = False

                ' The picker values are re-read on every table pass; they do not change during the
                ' scan.
                Dim fecha_ini_env As String = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
                Dim fecha_final_env As String = Format(Me.DateTimePicker2.Value, "yyyy/MM/dd")

                Dim fecha_i_env As String
                Dim hora_rec As String

                Dim fecha_ini_rec As String
                Dim fecha_final_rec As String
                Dim hora_ini_rec As String = Format(Me.DateTimePicker3.Value, "HH:mm:ss")
                Dim hora_final_rec As String = Format(Me.DateTimePicker4.Value, "HH:mm:ss")

                Dim part_db As String = rst2_dbf.Fields("table_name").Value.ToString

                ' The table name comes from the schema listing and is concatenated directly into
                ' the select.
                rst1_dbf.Open("select * from " & rst2_dbf.Fields("table_name").Value.ToString, db1_dbf, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

                While rst1_dbf.EOF = False

                    ' Rows without a cuenta_mst are skipped entirely.
                    If IsDBNull(rst1_dbf.Fields("cuenta_mst").Value) = False Then

                        fecha_i_env = ""
                        hora_rec = ""


                        ' A null or non-date fecha makes CDate throw, which abandons the whole
                        ' scan through the Catch.
                        fecha_i_env = Format(CDate(rst1_dbf.Fields("fecha").Value), "yyyy/MM/dd")
                        hora_rec = Format(rst1_dbf.Fields("hora").Value, "HH:mm:ss")

                        ' And binds tighter than Or, so each parenthesized clause reads as (time
                        ' after the start time and on the start day) or (a later day), and
                        ' likewise for the end. Both time limits are exclusive. For example, with
                        ' a window from day D1 08:00:00 to day D3 17:00:00, a row on D1 at
                        ' 07:30:00 fails and a row on D2 at 07:30:00 passes. A row on D1 at
                        ' exactly 08:00:00 also fails.
                        If fecha_i_env >= fecha_ini_env AndAlso fecha_i_env <= fecha_final_env AndAlso (hora_rec > hora_ini_rec And fecha_i_env = fecha_ini_env Or fecha_i_env > fecha_ini_env) AndAlso (hora_rec < hora_final_rec And fecha_i_env = fecha_final_env Or fecha_i_env < fecha_final_env) Then

                            ' rst_rept is the same object as rst1_ado, not a copy. AddNew
                            ' therefore adds to the shared recordset, which must already be open
                            ' with these fields.
                            Dim rst_rept As ADODB.Recordset = rst1_ado
                            rst_rept.AddNew()

                            rst_rept.Fields("cuenta_mst").Value = rst1_dbf.Fields("cuenta_mst").Value.ToString
                            rst_rept.Fields("fecha").Value = rst1_dbf.Fields("fecha").Value.ToString
                            rst_rept.Fields("hora").Value = rst1_dbf.Fields("hora").Value.ToString
                            ' fecha_r and hora_r keep locale-formatted short-date and long-time
                            ' versions alongside the raw text of fecha and hora.
                            rst_rept.Fields("fecha_r").Value = FormatDateTime(rst1_dbf.Fields("fecha").Value.ToString, DateFormat.ShortDate)
                            rst_rept.Fields("hora_r").Value = FormatDateTime(rst1_dbf.Fields("hora").Value.ToString, DateFormat.LongTime)
                            rst_rept.Fields("particion").Value = rst1_dbf.Fields("particion").Value.ToString
                            rst_rept.Fields("nombre").Value = valida_text_rep(rst1_dbf.Fields("nombre").Value.ToString)
                            rst_rept.Fields("tipo").Value = rst1_dbf.Fields("tipo").Value.ToString
                            rst_rept.Fields("codigo").Value = rst1_dbf.Fields("codigo").Value.ToString
                            rst_rept.Fields("descripcion").Value = valida_text_rep(rst1_dbf.Fields("descripcion").Value.ToString)
                            rst_rept.Fields("num_part").Value = rst1_dbf.Fields("num_part").Value.ToString
                            rst_rept.Fields("comentario").Value = valida_text_rep(rst1_dbf.Fields("comentario").Value.ToString)
                            rst_rept.Fields("opr").Value = rst1_dbf.Fields("opr").Value.ToString

                        End If

                    End If

                    rst1_dbf.MoveNext()
                End While

                ' Closing the per-table recordset lets the same object be reopened for the next t_
                ' table.
                rst1_dbf.Close()


                rst2_dbf.MoveNext()
            End While

            rst2_dbf.Close()
            db1_dbf.Close()
            rst2_dbf = Nothing
            db1_dbf = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        Finally
            ' On the error path these objects may still be open; ADO State 0 means closed, so only
            ' open objects are closed again.
            If rst1_dbf.State > 0 Then rst1_dbf.Close()
            If rst2_dbf IsNot Nothing AndAlso rst2_dbf.State > 0 Then rst2_dbf.Close()
            If db1_dbf IsNot Nothing AndAlso db1_dbf.State > 0 Then db1_dbf.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds an unnamed input parameter of type adVarChar with size 255. ADO binds unnamed
    ''' parameters to ? placeholders by position, so callers must append values in the same order
    ''' the placeholders appear in the SQL.
    ''' </summary>
    Private Sub agrega_param(ByVal cmd As ADODB.Command, ByVal valor As String)
        cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, valor))
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frm_rep_bit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rst1_ado = Nothing

    End Sub

    ''' <summary>
    ''' Runs the report for the chosen filters against the bit_Tellatra database, then exports the
    ''' result to Excel or shows it in the viewer depending on CheckBox1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rst1_mdb As New ADODB.Recordset
        Dim cnn1_mdb As New ADODB.Connection
        Dim cmd1_mdb As New ADODB.Command
        Try
            ' Only the date parts are compared here. A same-day range whose start time is later
            ' than its end time passes this check and simply returns no rows.
            If DateTimePicker1.Value.Date > DateTimePicker2.Value.Date Then
                If idioma = "English" Then

                    MsgBox("Correct the Date Range")
                Else
                    MsgBox("Corrija el Intervalo de Fechas")
                End If
            Else
                Cursor = Cursors.WaitCursor
                ' The bounds become "yyyy-MM-dd HH:mm:ss" text through concat(?,' ',?), and
                ' between is inclusive at both ends. With the default end of 23:59:00, rows from
                ' 23:59:01 to 23:59:59 fall outside the range.
                Dim fecha_ini_rec As String = Format(Me.DateTimePicker1.Value, "yyyy-MM-dd")
                Dim fecha_final_rec As String = Format(Me.DateTimePicker2.Value, "yyyy-MM-dd")
                Dim hora_ini_rec As String = Format(Me.DateTimePicker3.Value, "HH:mm:ss")
                Dim hora_final_rec As String = Format(Me.DateTimePicker4.Value, "HH:mm:ss")

                ' The query runs only when carga_db reports that the connection opened; otherwise
                ' the method quietly does nothing.
                If carga_db(cnn1_mdb, "bit_Tellatra") = True Then

                    cmd1_mdb.ActiveConnection = cnn1_mdb

                    ' Each non-empty filter adds one clause and one parameter, giving eight query
                    ' variants. The client combo holds "nombre - cuenta" entries built by Load,
                    ' which is why the client clause compares against concat(nombre,' -
                    ' ',cuenta_mst).
                    If Me.ComboBox1.Text <> "" Then
                        If Me.ComboBox3.Text <> "" Then

                            If Val(Frmmon.Label12.Text) > 0 Then
                                ' Parameter order here is client, type, station, matching the
                                ' order of the placeholders in this text.
                                cmd1_mdb.CommandText = "select * from historia where concat(nombre,' - ',cuenta_mst) = ? and tipo = ? and estacion = ? and concat(fecha,' ',hora) between concat(?,' ',?) and concat(?,' ',?) order by cuenta_mst,num_part,fecha,hora asc"
                                agrega_param(cmd1_mdb, Me.ComboBox1.Text)
                                agrega_param(cmd1_mdb, Me.ComboBox3.Text)
                                agrega_param(cmd1_mdb, Frmmon.Label12.Text)
                            Else
                                cmd1_mdb.CommandText = "select * from historia where concat(nombre,' - ',cuenta_mst) = ? and tipo = ? and  concat(fecha,' ',hora) between concat(?,' ',?) and concat(?,' ',?) order by cuenta_mst,num_part,fecha,hora asc"
                                agrega_param(cmd1_mdb, Me.ComboBox1.Text)
                                agrega_param(cmd1_mdb, Me.ComboBox3.Text)

                            End If
                        Else
                            If Val(Frmmon.Label12.Text) > 0 Then

                                cmd1_mdb.CommandText = "select * from historia where concat(nombre,' - ',cuenta_mst) = ? and estacion = ? and concat(fecha,' ',hora) between concat(?,' ',?) and concat(?,' ',?) order by cuenta_mst,num_part,fecha,hora asc"
                                agrega_param(cmd1_mdb, Me.ComboBox1.Text)
                                agrega_param(cmd1_mdb, Frmmon.Label12.Text)
                            Else

                                cmd1_mdb.CommandText = "select * from historia where concat(nombre,' - ',cuenta_mst) = ? and concat(fecha,' ',hora) between concat(?,' ',?) and concat(?,' ',?) order by cuenta_mst,num_part,fecha,hora asc"
                                agrega_param(cmd1_mdb, Me.ComboBox1.Text)

                            End If

                        End If
                    Else
                        If Me.ComboBox3.Text <> "" Then
                            If Val(Frmmon.Label12.Text) > 0 Then

                                cmd1_mdb.CommandText = "select * from historia where tipo = ? and estacion = ? and concat(fecha,' ',hora) between concat(?,' ',?) and concat(?,' ',?) order by cuenta_mst,num_part,fecha,hora asc"
                                agrega_param(cmd1_mdb, Me.ComboBox3.Text)
                                agrega_param(cmd1_mdb, Frmmon.Label12.Text)
                            Else
                                cmd1_mdb.CommandText = "select * from historia where tipo = ? and  concat(fecha,' ',hora) between concat(?,' ',?) and concat(?,' ',?) order by cuenta_mst,num_part,fecha,hora asc"
                                agrega_param(cmd1_mdb, Me.ComboBox3.Text)

                            End If
                        Else
                            If Val(Frmmon.Label12.Text) > 0 Then
                                cmd1_mdb.CommandText = "select * from historia where estacion = ? and concat(fecha,' ',hora) between concat(?,' ',?) and concat(?,' ',?) order by cuenta_mst,num_part,fecha,hora asc"
                                agrega_param(cmd1_mdb, Frmmon.Label12.Text)
                            Else
                                cmd1_mdb.CommandText = "select * from historia where  concat(fecha,' ',hora) between concat(?,' ',?) and concat(?,' ',?) order by cuenta_mst,num_part,fecha,hora asc"

                            End If
                        End If
                    End If

                    ' Every variant ends with the same four date/time placeholders, so these four
                    ' are always appended last, after any filter parameters.
                    agrega_param(cmd1_mdb, fecha_ini_rec)
                    agrega_param(cmd1_mdb, hora_ini_rec)
                    agrega_param(cmd1_mdb, fecha_final_rec)
                    agrega_param(cmd1_mdb, hora_final_rec)
                    rst1_mdb.Open(cmd1_mdb, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

                    If rst1_mdb.EOF = False Then

                        ' When checked, the rows are written to an .xls file through reporte_excel
                        ' instead of being shown in the viewer.
                        If Me.CheckBox1.Checked = True Then
                            If idioma = "English" Then
                                Me.SaveFileDialog1.Filter = "Exel File xls|*.xls"
                                Me.SaveFileDialog1.Title = "Save as"

                            Else
                                Me.SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                                Me.SaveFileDialog1.Title = "Guardar Como"

                            End If

                            ' Seleccionamos la extención .xls 
                            'para el archivo de excel
                            Me.SaveFileDialog1.FileName = ""
                            ' FileName was cleared just before, so a cancelled dialog leaves it
                            ' empty, and the next test treats that as no file chosen.
                            Me.SaveFileDialog1.ShowDialog()
                            ' Abre el explorador del equipo, 
                            'y al final de la accion guarda el documento .xls

                            If Me.SaveFileDialog1.FileName <> "" Then

                                reporte_excel(rst1_mdb, Me.SaveFileDialog1.FileName)

                            Else
                                If idioma = "English" Then

                                    MsgBox("No File Selected", MsgBoxStyle.Exclamation)

                                Else

                                    MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                                End If
                            End If

                        Else
                            DataReport(rst1_mdb)
                        End If
                    End If
                    ' The objects are closed and released here on the normal path; the Finally
                    ' block checks IsNot Nothing because these references may already be Nothing
                    ' by then.
                    If rst1_mdb IsNot Nothing Then
                        If rst1_mdb.State > 0 Then
                            rst1_mdb.Close()
                        End If
                        rst1_mdb = Nothing
                    End If

                    If cnn1_mdb IsNot Nothing Then
                        If cnn1_mdb.State > 0 Then
                            cnn1_mdb.Close()
                        End If
                        cnn1_mdb = Nothing
                    End If
                End If
            End If
            ' The wait cursor is reset on both the normal path and the error path.
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
            Cursor = Cursors.Default
        Finally
            If rst1_mdb IsNot Nothing AndAlso rst1_mdb.State > 0 Then rst1_mdb.Close()
            If cnn1_mdb IsNot Nothing AndAlso cnn1_mdb.State > 0 Then cnn1_mdb.Close()
        End Try
    End Sub

    Private Sub frm_rep_bit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Applies the form's language, sets the pickers to today from 00:00:00 to 23:59:00, and fills
    ''' the client and type combos. Any database error is shown and the form stays open.
    ''' </summary>
    Private Sub frm_rep_bit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_rep_bit()
        Try
            Dim rst_cli As ADODB.Recordset
            Dim rst_tipo As ADODB.Recordset
            CheckBox1.Checked = False
            rst1_ado = New ADODB.Recordset

            ' Converting to UTC and back to local time yields the current local time, so both date
            ' pickers start on today.
            Me.DateTimePicker1.Text = FormatDateTime(Now.ToUniversalTime.ToLocalTime, DateFormat.ShortDate)
            Me.DateTimePicker2.Text = FormatDateTime(Now.ToUniversalTime.ToLocalTime, DateFormat.ShortDate)
            Me.DateTimePicker3.Text = "00:00:00"
            Me.DateTimePicker4.Text = FormatDateTime("23:59:00", DateFormat.LongTime)
            rst_cli = New ADODB.Recordset
            ComboBox1.Items.Clear()
            ' The blank first entry lets the user clear the client filter; Button1 treats empty
            ' text as no client filter.
            ComboBox1.Items.Add("")
            ' A station number above zero limits the client list to that station; zero lists every
            ' client.
            If Val(Frmmon.Label12.Text) > 0 Then
                Dim cmd_cli As New ADODB.Command
                cmd_cli.ActiveConnection = dbs
                cmd_cli.CommandText = "select * from cliente where estacion = ?"
                agrega_param(cmd_cli, Frmmon.Label12.Text)
                rst_cli.Open(cmd_cli, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ElseIf Val(Frmmon.Label12.Text) = 0 Then
                rst_cli.Open("select * from cliente", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If


            While rst_cli.EOF = False
                ' Clients with an empty name are left out, and each entry uses the same "nombre -
                ' cuenta" form the report query matches on.
                If rst_cli.Fields("nombre").Value.ToString <> "" Then
                    ComboBox1.Items.Add(rst_cli.Fields("nombre").Value.ToString & " - " & rst_cli.Fields("cuenta").Value.ToString)

                End If
                rst_cli.MoveNext()
            End While
            rst_cli.Close()
            rst_cli = Nothing

            rst_tipo = New ADODB.Recordset
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("")
            rst_tipo.Open("select * from tipos", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            While rst_tipo.EOF = False
                ' Types with a null or empty name are left out; the blank first entry means no
                ' type filter.
                If IsDBNull(rst_tipo.Fields("nombre").Value) = False Then
                    If rst_tipo.Fields("nombre").Value.ToString <> "" Then
                        ComboBox3.Items.Add(rst_tipo.Fields("nombre").Value.ToString)

                    End If
                End If

                rst_tipo.MoveNext()

            End While
            rst_tipo.Close()
            rst_tipo = Nothing

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub frm_rep_bit_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged

    End Sub
End Class
