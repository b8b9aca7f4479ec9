''' <summary>
''' Lets the operator pick a date range and, optionally, one client, then lists the maintenance
''' visits stored in the registros table either as an on-screen report or as an XML spreadsheet
''' file. Button1_Click opens a fresh connection and runs the visit query through abrir_consulta. It
''' then either writes the workbook itself or hands the open recordset and connection to report,
''' which copies rows into the reportviewer tables and shows Frm_reportes. CheckBox2 adds, per
''' visit, the zone rows and operator log linked by the visit id, and CheckBox3 adds priority 1 to 3
''' history events, but only when CheckBox2 is also checked. Every query that takes a value goes
''' through abrir_consulta with positional parameters, and the shared dbs_ado and rst_ado fields are
''' created at the start of each click and closed at its normal end.
''' </summary>
Public Class frm_rep_mant
    ''' <summary>
    ''' Language helper; Load calls its lgj_frm_rep_mant first, before the controls are reset and
    ''' the client list is filled.
    ''' </summary>
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Connection to the mantenimiento database. Button1_Click creates it anew on each click,
    ''' passes it to report, and closes it at the end of a normal run. The zone and log queries
    ''' reuse it, while history always uses a connection of its own.
    ''' </summary>
    Dim dbs_ado As ADODB.Connection
    ''' <summary>
    ''' Recordset of visits from registros. It is the one recordset whose position matters across
    ''' methods, since report reads forward from wherever it currently stands.
    ''' </summary>
    Dim rst_ado As ADODB.Recordset
    Dim nm_empresa As String
    Dim i_l2 As Integer
    Dim i As Integer
    Dim db_name As String
    Dim db_ch As Integer
    Dim db_ch1 As Integer
    Dim db_file As String
    Dim db_file1 As String
    Dim db_file2 As String

    ''' <summary>
    ''' Opens rst on conexion for an SQL text whose ? markers are filled, in order, by valores.
    ''' Every value is sent as an input varchar, so numbers such as the station or a visit id travel
    ''' as their text form and the database does any conversion. The caller picks the lock type, and
    ''' the cursor is always dynamic.
    ''' </summary>
    Private Sub abrir_consulta(ByVal rst As ADODB.Recordset, ByVal sql As String, ByVal conexion As ADODB.Connection, ByVal tipo_bloqueo As ADODB.LockTypeEnum, ByVal ParamArray valores() As String)
        Dim cmd_ado As New ADODB.Command
        cmd_ado.ActiveConnection = conexion
        cmd_ado.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd_ado.CommandText = sql
        ' Parameters bind strictly by position: the first value fills the first ?, so adding a
        ' marker to a query means adding its value at the same place in the call.
        For Each valor As String In valores
            Dim texto_valor As String = valor
            ' A Nothing entry would make texto_valor.Length throw, so it is sent as an empty
            ' string instead.
            If texto_valor Is Nothing Then
                texto_valor = ""
            End If
            ' The declared size follows the value's length, with a floor of 1 so an empty string
            ' still gets a positive size. For example "2" gets size 1, a yyyy-MM-dd date gets 10,
            ' and "" also gets 1.
            cmd_ado.Parameters.Append(cmd_ado.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(texto_valor.Length, 1), texto_valor))
        Next
        ' Passing the Command as the source makes the recordset run it with the bound parameters;
        ' the connection argument is left empty because the command already carries it.
        rst.Open(cmd_ado, , ADODB.CursorTypeEnum.adOpenDynamic, tipo_bloqueo)
    End Sub

    ''' <summary>
    ''' Runs the whole request. It checks the range, opens the maintenance database and queries
    ''' visits for all clients or the selected one, then either writes a spreadsheet file or calls
    ''' report. The two client branches repeat the same export code and differ only in the visit
    ''' query.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            ' Only an inverted range is refused; equal start and end dates pass and ask for a
            ' single day.
            If DateTimePicker1.Value > DateTimePicker2.Value Then
                If idioma = "English" Then
                    MsgBox("Correct the Date Range")
                Else
                    MsgBox("Corrija el Intervalo de Fechas")
                End If
            Else
                ' The wait cursor stays on during the query and export. The no-records exits, the
                ' normal end and the outer Catch each set it back to the default.
                Cursor = Cursors.WaitCursor
                ' Dates become yyyy-MM-dd text because abrir_consulta binds every parameter as a
                ' varchar; only the date part of each picker reaches the query.
                Dim fecha_aux As String = Format(DateTimePicker1.Value, "yyyy-MM-dd")
                Dim fecha_aux2 As String = Format(DateTimePicker2.Value, "yyyy-MM-dd")
                ' A new Connection on every click. carga_db opens it on the mantenimiento database
                ' and returns False when that fails, in which case nothing else runs and only the
                ' cursor is reset.
                dbs_ado = New ADODB.Connection
                If carga_db(dbs_ado, "mantenimiento") Then
                    ' The blank first entry in ComboBox1 means all clients; any other entry
                    ' selects one client by its account.
                    If ComboBox1.Text = "" Then
                        rst_ado = New ADODB.Recordset
                        ' A positive var_estacion restricts the visits to that station; zero or
                        ' less lists the visits of every station.
                        If var_estacion > 0 Then
                            ' var_estacion goes into the String ParamArray, so it is sent as its
                            ' decimal text: 3 becomes "3".
                            abrir_consulta(rst_ado, "select * from registros where fecha_ini between ? and ? and estacion = ?", dbs_ado, ADODB.LockTypeEnum.adLockOptimistic, fecha_aux, fecha_aux2, var_estacion)
                        Else
                            abrir_consulta(rst_ado, "select * from registros where fecha_ini between ? and ?", dbs_ado, ADODB.LockTypeEnum.adLockOptimistic, fecha_aux, fecha_aux2)
                        End If
                        ' With no visits, the recordset and connection are closed here and the
                        ' method leaves early, because the cleanup at the end of the method would
                        ' not be reached from this point.
                        If rst_ado.EOF Then
                            If idioma = "English" Then
                                MsgBox("No Records Found")
                            Else
                                MsgBox("No Existen Registros")
                            End If
                            rst_ado.Close()
                            dbs_ado.Close()
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                        ' Checked means export to a file; unchecked means the on-screen report.
                        If CheckBox1.Checked Then
                            If idioma = "English" Then
                                SaveFileDialog1.Filter = "Exel File xls|*.xls"
                                SaveFileDialog1.Title = "Save as"
                            Else
                                SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                                SaveFileDialog1.Title = "Guardar Como"
                            End If
                            ' The dialog's return value is not checked; the branch relies on
                            ' FileName being non-empty to go ahead with the export.
                            SaveFileDialog1.FileName = ""
                            SaveFileDialog1.ShowDialog()
                            If SaveFileDialog1.FileName <> "" Then
                                ' False opens the file for overwrite, so an existing file of that
                                ' name is replaced rather than appended to.
                                Dim XlsWriter As New IO.StreamWriter(SaveFileDialog1.FileName, False)
                                Dim a As Integer
                                Try
                                    ' The output is Excel 2003 XML Spreadsheet markup. The
                                    ' mso-application line lets Windows hand the .xls file to
                                    ' Excel even though its content is XML text.
                                    XlsWriter.WriteLine("<?xml version=""1.0""?>")
                                    XlsWriter.WriteLine("<?mso-application progid=""Excel.Sheet""?>")
                                    XlsWriter.WriteLine("<ss:Workbook xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
                                    ' Style 1 is used for every header row (bold, centred, grey
                                    ' fill) and style 2 for every data cell (wrapped text). Both
                                    ' IDs are referenced by number in the cells written below.
                                    XlsWriter.WriteLine("  <ss:Styles>")
                                    XlsWriter.WriteLine("    <ss:Style ss:ID=""1"">")
                                    XlsWriter.WriteLine("      <ss:Font ss:Bold=""1""/>")
                                    XlsWriter.WriteLine("      <ss:Alignment ss:Horizontal=""Center"" ss:Vertical=""Center"" ss:WrapText=""1""/>")
                                    XlsWriter.WriteLine("      <ss:Interior ss:Color=""#C0C0C0"" ss:Pattern=""Solid""/>")
                                    XlsWriter.WriteLine("    </ss:Style>")
                                    XlsWriter.WriteLine("    <ss:Style ss:ID=""2"">")
                                    XlsWriter.WriteLine("      <ss:Alignment ss:Vertical=""Center"" ss:WrapText=""1""/>")
                                    XlsWriter.WriteLine("    </ss:Style>")
                                    XlsWriter.WriteLine("  </ss:Styles>")
                                    ' The first sheet lists the visits themselves; like the
                                    ' messages, its name follows the idioma setting.
                                    If idioma = "English" Then
                                        XlsWriter.WriteLine("<ss:Worksheet ss:Name=""Maintenance Report"">")
                                    Else
                                        XlsWriter.WriteLine("<ss:Worksheet ss:Name=""Reporte de Mantenimimento"">")
                                    End If
                                    XlsWriter.WriteLine("  <ss:Table>")
                                    ' The header loop runs a from 1 and reads Fields(a - 1)
                                    ' because the ADO Fields collection is zero-based. With 5
                                    ' fields it writes the names at indexes 0 to 4.
                                    Dim max_col As Integer = rst_ado.Fields.Count
                                    XlsWriter.WriteLine("    <ss:Row>")
                                    For a = 1 To rst_ado.Fields.Count
                                        ' Field names go into the header as they are, while the
                                        ' data values below pass through valida_textbox_excel
                                        ' first.
                                        XlsWriter.WriteLine(String.Format("      <ss:Cell ss:StyleID=""1""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst_ado.Fields(a - 1).Name))
                                    Next
                                    XlsWriter.WriteLine("    </ss:Row>")
                                    ' Reused as the last zero-based column index for the data
                                    ' rows, so with 5 fields the loop runs a = 0 to 4.
                                    max_col = rst_ado.Fields.Count - 1
                                    ' The test is true whenever the recordset has rows, so the
                                    ' data loop always starts at the first visit.
                                    If Not rst_ado.EOF Or Not rst_ado.BOF Then
                                        rst_ado.MoveFirst()
                                    End If
                                    ' One worksheet row per visit, with one cell per field in
                                    ' field order, so the columns line up with the header row
                                    ' above.
                                    Do While Not rst_ado.EOF
                                        XlsWriter.WriteLine("    <ss:Row>")
                                        For a = 0 To max_col
                                            Dim texto4 As String = ""
                                            ' DBNull becomes an empty cell. Any other value is
                                            ' turned into text and passed through
                                            ' valida_textbox_excel before it is written.
                                            If Not IsDBNull(rst_ado.Fields(a).Value) Then
                                                texto4 = Format(valida_textbox_excel(rst_ado.Fields(a).Value.ToString))
                                            Else
                                                texto4 = ""
                                            End If
                                            ' Guards against valida_textbox_excel returning
                                            ' Nothing, which would make texto4.ToString throw. In
                                            ' Visual Basic this comparison is also true for an
                                            ' empty string.
                                            If texto4 = Nothing Then
                                                texto4 = ""
                                            End If
                                            ' Every cell is declared as String, so numbers and
                                            ' dates appear in Excel as text, exactly as ToString
                                            ' produced them.
                                            XlsWriter.WriteLine(String.Format("      <ss:Cell ss:StyleID=""2""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", texto4.ToString))
                                        Next
                                        XlsWriter.WriteLine("    </ss:Row>")
                                        rst_ado.MoveNext()
                                    Loop
                                    XlsWriter.WriteLine("  </ss:Table>")
                                    XlsWriter.WriteLine("</ss:Worksheet>")
                                    ' With Completo checked, each visit also gets its own
                                    ' worksheet. It holds the visit's zones, its operator log and,
                                    ' with Historia, its priority history, all stacked in a single
                                    ' table.
                                    If CheckBox2.Checked Then
                                        ' The visit loop above left the cursor at EOF, so it must
                                        ' return to the first visit before the per-visit sheets
                                        ' are written.
                                        rst_ado.MoveFirst()
                                        While rst_ado.EOF <> True
                                            a = 0
                                            ' The sheet name is the visit's account followed by
                                            ' three spaces and the visit id, so each sheet is unique.
                                            XlsWriter.WriteLine("<ss:Worksheet ss:Name=""" & rst_ado.Fields("cuenta").Value.ToString & "   " & rst_ado.Fields("id").Value.ToString & """" & ">")
                                            XlsWriter.WriteLine("  <ss:Table>")
                                            Dim rst_zonas As New ADODB.Recordset
                                            ' Zones are looked up by matching the visit's id
                                            ' column against zonas.id_cli, the same link the
                                            ' report uses when it stores id as id_cli. Results
                                            ' come back ordered by zona.
                                            abrir_consulta(rst_zonas, "select * from zonas where id_cli = ? order by zona asc", dbs_ado, ADODB.LockTypeEnum.adLockReadOnly, rst_ado.Fields("id").Value.ToString)
                                            ' When a visit has no zones, no zone header is written
                                            ' and the sheet goes straight on to the log section.
                                            If Not rst_zonas.EOF Then
                                                a = rst_zonas.Fields.Count
                                                XlsWriter.WriteLine("    <ss:Row>")
                                                Dim max_col_z As Integer = rst_zonas.Fields.Count
                                                For a = 1 To rst_zonas.Fields.Count
                                                    XlsWriter.WriteLine(String.Format("      <ss:Cell ss:StyleID=""1""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst_zonas.Fields(a - 1).Name))
                                                Next
                                                XlsWriter.WriteLine("    </ss:Row>")
                                                max_col_z = rst_zonas.Fields.Count - 1
                                                ' Same rewind rule as on the visit sheet; here it
                                                ' only confirms the start of a freshly opened
                                                ' recordset.
                                                If Not rst_zonas.EOF Or Not rst_zonas.BOF Then
                                                    rst_zonas.MoveFirst()
                                                End If
                                                Do While Not rst_zonas.EOF
                                                    XlsWriter.WriteLine("    <ss:Row>")
                                                    For a = 0 To max_col_z
                                                        Dim texto4 As String = ""
                                                        If Not IsDBNull(rst_zonas.Fields(a).Value) Then
                                                            texto4 = Format(valida_textbox_excel(rst_zonas.Fields(a).Value.ToString))
                                                        Else
                                                            texto4 = ""
                                                        End If
                                                        If texto4 = Nothing Then
                                                            texto4 = ""
                                                        End If
                                                        XlsWriter.WriteLine(String.Format("      <ss:Cell ss:StyleID=""2""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", texto4.ToString))
                                                    Next
                                                    XlsWriter.WriteLine("    </ss:Row>")
                                                    rst_zonas.MoveNext()
                                                Loop
                                            End If
                                            ' Each zone recordset is closed before the log query
                                            ' runs, so only one per-visit recordset is open on
                                            ' dbs_ado at a time.
                                            rst_zonas.Close()
                                            rst_zonas = Nothing
                                            Dim rst_log_opr As New ADODB.Recordset
                                            ' Operator log rows are linked the same way, by visit
                                            ' id against log_opr.id_cli, and ordered by fecha then
                                            ' hora. They follow the zone rows in the same table,
                                            ' under their own header row.
                                            abrir_consulta(rst_log_opr, "select * from log_opr where id_cli = ? order by fecha,hora asc", dbs_ado, ADODB.LockTypeEnum.adLockReadOnly, rst_ado.Fields("id").Value.ToString)
                                            ' With no log entries, the sheet simply has no log
                                            ' section.
                                            If Not rst_log_opr.EOF Then
                                                a = rst_log_opr.Fields.Count
                                                XlsWriter.WriteLine("    <ss:Row>")
                                                Dim max_col_t As Integer = rst_log_opr.Fields.Count
                                                For a = 1 To rst_log_opr.Fields.Count
                                                    XlsWriter.WriteLine(String.Format("      <ss:Cell ss:StyleID=""1""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst_log_opr.Fields(a - 1).Name))
                                                Next
                                                XlsWriter.WriteLine("    </ss:Row>")
                                                max_col_t = rst_log_opr.Fields.Count - 1
                                                If Not rst_log_opr.EOF Or Not rst_log_opr.BOF Then
                                                    rst_log_opr.MoveFirst()
                                                End If
                                                Do While Not rst_log_opr.EOF
                                                    XlsWriter.WriteLine("    <ss:Row>")
                                                    For a = 0 To max_col_t
                                                        Dim texto4 As String = ""
                                                        If Not IsDBNull(rst_log_opr.Fields(a).Value) Then
                                                            texto4 = Format(valida_textbox_excel(rst_log_opr.Fields(a).Value.ToString))
                                                        Else
                                                            texto4 = ""
                                                        End If
                                                        If texto4 = Nothing Then
                                                            texto4 = ""
                                                        End If
                                                        XlsWriter.WriteLine(String.Format("      <ss:Cell ss:StyleID=""2""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", texto4.ToString))
                                                    Next
                                                    XlsWriter.WriteLine("    </ss:Row>")
                                                    rst_log_opr.MoveNext()
                                                Loop
                                            End If
                                            rst_log_opr.Close()
                                            rst_log_opr = Nothing
                                            ' The history section is reached only from inside the
                                            ' Completo branch, so Historia has no effect on the
                                            ' file unless Completo is also checked.
                                            If CheckBox3.Checked Then
                                                ' History lives in a separate database, so each
                                                ' visit opens and closes its own connection for it;
                                                ' dbs_ado stays on the maintenance database
                                                ' throughout.
                                                Dim dbs_ado_hst As New ADODB.Connection
                                                Dim rst_ado_hst As New ADODB.Recordset
                                                Try
                                                    ' If the history database cannot be opened, the
                                                    ' visit sheet is still closed normally, just without
                                                    ' history rows.
                                                    If carga_db(dbs_ado_hst, "hst_Tellatra") Then
                                                        Dim fecha_aux_hst As String
                                                        Dim fecha_aux2_hst As String
                                                        Dim hora_aux_hst As String
                                                        Dim hora_aux2_hst As String
                                                        ' The visit's stored start and end values are read
                                                        ' as text and reparsed with DateTime.Parse under the
                                                        ' current culture, keeping only the date part for
                                                        ' the query.
                                                        fecha_aux_hst = Format(DateTime.Parse(rst_ado.Fields("fecha_ini").Value.ToString), "yyyy-MM-dd")
                                                        fecha_aux2_hst = Format(DateTime.Parse(rst_ado.Fields("fecha_fin").Value.ToString), "yyyy-MM-dd")
                                                        ' The window runs from 00:00:01 on the start date to
                                                        ' 23:59:00 on the end date. These strings are
                                                        ' already in HH:mm:ss, so the Parse and Format round
                                                        ' trip returns them unchanged.
                                                        hora_aux_hst = Format(DateTime.Parse("00:00:01"), "HH:mm:ss")
                                                        hora_aux2_hst = Format(DateTime.Parse("23:59:00"), "HH:mm:ss")
                                                        ' The table name is built from the visit's account,
                                                        ' one history table per account; account 0123, for
                                                        ' example, reads t_0123historia. Date and hour are
                                                        ' joined as text and compared as strings, which
                                                        ' orders correctly because both sides use the
                                                        ' fixed-width yyyy-MM-dd HH:mm:ss form. An event at
                                                        ' 23:59:30 on the end date, or at 00:00:00 on the
                                                        ' start date, therefore falls outside.
                                                        abrir_consulta(rst_ado_hst, "select fecha,hora,cuenta_mst,num_part,tipo,nombre,particion,codigo,descripcion,comentario,opr,linea,receptor,prioridad" & _
                                                                         " from  t_" & rst_ado.Fields("cuenta").Value.ToString & "historia where cuenta_mst = ?" & _
                                                                         " and concat(fecha,' ',hora) between concat(?,' ',?) and concat(?,' ',?)" & _
                                                                         " order by fecha, hora, cuenta_mst, num_part asc", dbs_ado_hst, ADODB.LockTypeEnum.adLockReadOnly, _
                                                                         rst_ado.Fields("cuenta").Value.ToString, fecha_aux_hst, hora_aux_hst, fecha_aux2_hst, hora_aux2_hst)
                                                        ' The history header row is written as soon as the
                                                        ' query returns anything, even if none of its rows
                                                        ' pass the priority filter below.
                                                        If Not rst_ado_hst.EOF Then
                                                            a = rst_ado_hst.Fields.Count
                                                            XlsWriter.WriteLine("    <ss:Row>")
                                                            Dim max_col_hst As Integer = rst_ado_hst.Fields.Count
                                                            For a = 1 To rst_ado_hst.Fields.Count
                                                                XlsWriter.WriteLine(String.Format("      <ss:Cell ss:StyleID=""1""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst_ado_hst.Fields(a - 1).Name))
                                                            Next
                                                            XlsWriter.WriteLine("    </ss:Row>")
                                                            max_col_hst = rst_ado_hst.Fields.Count - 1
                                                            If Not rst_ado_hst.EOF Or Not rst_ado_hst.BOF Then
                                                                rst_ado_hst.MoveFirst()
                                                            End If
                                                            Do While Not rst_ado_hst.EOF
                                                                ' Val reads the leading number of the priority text,
                                                                ' and only values strictly between 0 and 4 are kept.
                                                                ' "1", "2" and "3" pass, while "0", "4", an empty
                                                                ' value (Val gives 0) or non-numeric text are
                                                                ' skipped. And does not short-circuit, so both
                                                                ' comparisons always run.
                                                                If Val(rst_ado_hst.Fields("prioridad").Value.ToString) > 0 And Val(rst_ado_hst.Fields("prioridad").Value.ToString) < 4 Then
                                                                    XlsWriter.WriteLine("    <ss:Row>")
                                                                    For a = 0 To max_col_hst
                                                                        Dim texto4 As String = ""
                                                                        If Not IsDBNull(rst_ado_hst.Fields(a).Value) Then
                                                                            texto4 = Format(valida_textbox_excel(rst_ado_hst.Fields(a).Value.ToString))
                                                                        Else
                                                                            texto4 = ""
                                                                        End If
                                                                        If texto4 = Nothing Then
                                                                            texto4 = ""
                                                                        End If
                                                                        XlsWriter.WriteLine(String.Format("      <ss:Cell ss:StyleID=""2""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", texto4.ToString))
                                                                    Next
                                                                    XlsWriter.WriteLine("    </ss:Row>")
                                                                End If
                                                                rst_ado_hst.MoveNext()
                                                            Loop
                                                        End If
                                                        ' Closed per visit, so the next visit, whose account
                                                        ' names a different history table, starts with a
                                                        ' fresh connection.
                                                        rst_ado_hst.Close()
                                                        rst_ado_hst = Nothing
                                                        dbs_ado_hst.Close()
                                                        dbs_ado_hst = Nothing
                                                    End If
                                                Catch ex As Exception
                                                    ' Any failure in the history step, such as a missing
                                                    ' history table for the account or an unparsable
                                                    ' visit date, ends here. The open objects are closed
                                                    ' and the visit sheet continues without history
                                                    ' rows.
                                                    Err.Clear()
                                                    If rst_ado_hst IsNot Nothing Then
                                                        ' A State above zero means the object is still open,
                                                        ' so only open objects are closed; closing an
                                                        ' already closed ADO object would raise its own
                                                        ' error.
                                                        If rst_ado_hst.State > 0 Then
                                                            rst_ado_hst.Close()
                                                        End If
                                                        rst_ado_hst = Nothing
                                                    End If
                                                    If dbs_ado_hst IsNot Nothing Then
                                                        If dbs_ado_hst.State > 0 Then
                                                            dbs_ado_hst.Close()
                                                        End If
                                                        dbs_ado_hst = Nothing
                                                    End If
                                                End Try
                                            End If
                                            ' Every per-visit sheet is closed here, whether or not
                                            ' it received any zone, log or history rows.
                                            XlsWriter.WriteLine("  </ss:Table>")
                                            XlsWriter.WriteLine("</ss:Worksheet>")
                                            ' Advancing here drives the While loop. The per-visit
                                            ' queries have already read id, cuenta, fecha_ini and
                                            ' fecha_fin from the current visit before this move.
                                            rst_ado.MoveNext()
                                        End While
                                    End If
                                    ' The closing tag is written only when the visit sheet and any
                                    ' per-visit sheets were finished without an exception.
                                    XlsWriter.WriteLine("</ss:Workbook>")
                                    ' Close flushes the buffered text to disk and releases the
                                    ' file.
                                    XlsWriter.Close()
                                Catch ex As Exception
                                    ' An error anywhere in the export shows its message and
                                    ' abandons the rest of the file; control then goes on to the
                                    ' common cleanup after the branches.
                                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
                                    Err.Clear()
                                Finally
                                    XlsWriter.Close()
                                    XlsWriter = Nothing
                                End Try
                            Else
                                ' Reached when FileName is empty, for example when the dialog is
                                ' cancelled before any name was chosen; no file is written.
                                If idioma = "English" Then
                                    MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                                Else
                                    MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                                End If
                            End If
                        Else
                            ' report receives the recordset still on its first row, as opened, and
                            ' walks it forward from there without rewinding.
                            report(rst_ado, dbs_ado)
                        End If
                    Else
                        ' A client is selected, so the visit query is filtered by account instead
                        ' of by station.
                        If ComboBox1.Text <> "" Then
                            Dim cuenta_aux As String
                            ' Entries are built in Load as "nombre - cuenta", so the last four
                            ' characters are taken as the account: "Casa Norte - 0123" gives
                            ' "0123". This depends on the account occupying exactly the last four
                            ' characters of the entry.
                            cuenta_aux = Strings.Right(ComboBox1.Text, 4)
                            rst_ado = New ADODB.Recordset
                            ' There is no station filter here, since Load already restricts the
                            ' client list to the station when var_estacion is set.
                            abrir_consulta(rst_ado, "select * from registros where fecha_ini between ? and ? and cuenta = ?", dbs_ado, ADODB.LockTypeEnum.adLockOptimistic, fecha_aux, fecha_aux2, cuenta_aux)
                            ' Same early exit as in the all-clients branch: both objects are
                            ' closed and the cursor restored before leaving.
                            If rst_ado.EOF Then
                                If idioma = "English" Then
                                    MsgBox("No Records Found")
                                Else
                                    MsgBox("No Existen Registros")
                                End If
                                rst_ado.Close()
                                dbs_ado.Close()
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            End If
                            ' From here on, the export repeats the all-clients branch step for
                            ' step on this client's visits. A change to the file layout has to be
                            ' made in both copies to keep the two outputs alike.
                            If CheckBox1.Checked Then
                                If idioma = "English" Then
                                    SaveFileDialog1.Filter = "Exel File xls|*.xls"
                                    SaveFileDialog1.Title = "Save as"
                                Else
                                    SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                                    SaveFileDialog1.Title = "Guardar Como"
                                End If
                                ' As in the other branch, the dialog result is ignored and
                                ' FileName alone decides whether a file is written.
                                SaveFileDialog1.FileName = ""
                                SaveFileDialog1.ShowDialog()
                                If SaveFileDialog1.FileName <> "" Then
                                    ' Opened for overwrite; the Finally below also closes the
                                    ' writer, so the file is released even if writing stops early.
                                    Dim XlsWriter1 As New IO.StreamWriter(SaveFileDialog1.FileName, False)
                                    Dim a As Integer
                                    Try
                                        ' Same XML Spreadsheet preamble as the all-clients export,
                                        ' so both files open in Excel the same way.
                                        XlsWriter1.WriteLine("<?xml version=""1.0""?>")
                                        XlsWriter1.WriteLine("<?mso-application progid=""Excel.Sheet""?>")
                                        XlsWriter1.WriteLine("<ss:Workbook xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
                                        XlsWriter1.WriteLine("  <ss:Styles>")
                                        ' Header style 1 and body style 2 must keep these IDs,
                                        ' since every cell below refers to them by number.
                                        XlsWriter1.WriteLine("    <ss:Style ss:ID=""1"">")
                                        XlsWriter1.WriteLine("      <ss:Font ss:Bold=""1""/>")
                                        XlsWriter1.WriteLine("      <ss:Alignment ss:Horizontal=""Center"" ss:Vertical=""Center"" ss:WrapText=""1""/>")
                                        XlsWriter1.WriteLine("      <ss:Interior ss:Color=""#C0C0C0"" ss:Pattern=""Solid""/>")
                                        XlsWriter1.WriteLine("    </ss:Style>")
                                        XlsWriter1.WriteLine("    <ss:Style ss:ID=""2"">")
                                        XlsWriter1.WriteLine("      <ss:Alignment ss:Vertical=""Center"" ss:WrapText=""1""/>")
                                        XlsWriter1.WriteLine("    </ss:Style>")
                                        XlsWriter1.WriteLine("  </ss:Styles>")
                                        If idioma = "English" Then
                                            XlsWriter1.WriteLine("<ss:Worksheet ss:Name=""Maintenance Report"">")
                                        Else
                                            XlsWriter1.WriteLine("<ss:Worksheet ss:Name=""Reporte de Mantenimimento"">")
                                        End If
                                        XlsWriter1.WriteLine("  <ss:Table>")
                                        ' The field count first sizes the one-based header loop,
                                        ' then becomes the last zero-based index for the data
                                        ' loop.
                                        Dim max_col As Integer = rst_ado.Fields.Count
                                        XlsWriter1.WriteLine("    <ss:Row>")
                                        For a = 1 To rst_ado.Fields.Count
                                            XlsWriter1.WriteLine(String.Format("      <ss:Cell ss:StyleID=""1""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst_ado.Fields(a - 1).Name))
                                        Next
                                        XlsWriter1.WriteLine("    </ss:Row>")
                                        max_col = rst_ado.Fields.Count - 1
                                        ' The recordset has rows at this point, so this always
                                        ' puts the cursor on the client's first visit.
                                        If Not rst_ado.EOF Or Not rst_ado.BOF Then
                                            rst_ado.MoveFirst()
                                        End If
                                        ' For a single client, the visit sheet holds one row per
                                        ' visit of that account within the range.
                                        Do While Not rst_ado.EOF
                                            XlsWriter1.WriteLine("    <ss:Row>")
                                            For a = 0 To max_col
                                                Dim texto4 As String = ""
                                                ' Null values become empty cells; all others are
                                                ' converted to text and sent through
                                                ' valida_textbox_excel.
                                                If Not IsDBNull(rst_ado.Fields(a).Value) Then
                                                    texto4 = Format(valida_textbox_excel(rst_ado.Fields(a).Value.ToString))
                                                Else
                                                    texto4 = ""
                                                End If
                                                ' Replaces a Nothing result from
                                                ' valida_textbox_excel with an empty string before
                                                ' ToString is called on it.
                                                If texto4 = Nothing Then
                                                    texto4 = ""
                                                End If
                                                XlsWriter1.WriteLine(String.Format("      <ss:Cell ss:StyleID=""2""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", texto4.ToString))
                                            Next
                                            XlsWriter1.WriteLine("    </ss:Row>")
                                            rst_ado.MoveNext()
                                        Loop
                                        XlsWriter1.WriteLine("  </ss:Table>")
                                        XlsWriter1.WriteLine("</ss:Worksheet>")
                                        ' Completo adds one extra worksheet per visit of this
                                        ' client, with zones, log and optional history in a single
                                        ' table.
                                        If CheckBox2.Checked Then
                                            ' The cursor is at EOF after the visit sheet, so it is
                                            ' moved back before the per-visit pass.
                                            rst_ado.MoveFirst()
                                            While rst_ado.EOF <> True
                                                a = 0
                                                ' The sheet is named after the visit's account plus
                                                ' three spaces and the visit id.
                                                XlsWriter1.WriteLine("<ss:Worksheet ss:Name=""" & rst_ado.Fields("cuenta").Value.ToString & "   " & rst_ado.Fields("id").Value.ToString & """" & ">")
                                                XlsWriter1.WriteLine("  <ss:Table>")
                                                Dim rst_zonas As New ADODB.Recordset
                                                ' Zones for this visit, matched by its id against
                                                ' zonas.id_cli and sorted by zona.
                                                abrir_consulta(rst_zonas, "select * from zonas where id_cli = ? order by zona asc", dbs_ado, ADODB.LockTypeEnum.adLockReadOnly, rst_ado.Fields("id").Value.ToString)
                                                If Not rst_zonas.EOF Then
                                                    a = rst_zonas.Fields.Count
                                                    XlsWriter1.WriteLine("    <ss:Row>")
                                                    Dim max_col_z As Integer = rst_zonas.Fields.Count
                                                    For a = 1 To rst_zonas.Fields.Count
                                                        XlsWriter1.WriteLine(String.Format("      <ss:Cell ss:StyleID=""1""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst_zonas.Fields(a - 1).Name))
                                                    Next
                                                    XlsWriter1.WriteLine("    </ss:Row>")
                                                    max_col_z = rst_zonas.Fields.Count - 1
                                                    If Not rst_zonas.EOF Or Not rst_zonas.BOF Then
                                                        rst_zonas.MoveFirst()
                                                    End If
                                                    Do While Not rst_zonas.EOF
                                                        XlsWriter1.WriteLine("    <ss:Row>")
                                                        For a = 0 To max_col_z
                                                            Dim texto4 As String = ""
                                                            If Not IsDBNull(rst_zonas.Fields(a).Value) Then
                                                                texto4 = Format(valida_textbox_excel(rst_zonas.Fields(a).Value.ToString))
                                                            Else
                                                                texto4 = ""
                                                            End If
                                                            If texto4 = Nothing Then
                                                                texto4 = ""
                                                            End If
                                                            XlsWriter1.WriteLine(String.Format("      <ss:Cell ss:StyleID=""2""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", texto4.ToString))
                                                        Next
                                                        XlsWriter1.WriteLine("    </ss:Row>")
                                                        rst_zonas.MoveNext()
                                                    Loop
                                                End If
                                                rst_zonas.Close()
                                                rst_zonas = Nothing
                                                Dim rst_log_opr As New ADODB.Recordset
                                                ' Log entries for the same visit id, in fecha and
                                                ' hora order, written below the zones with their own
                                                ' header.
                                                abrir_consulta(rst_log_opr, "select * from log_opr where id_cli = ? order by fecha,hora asc", dbs_ado, ADODB.LockTypeEnum.adLockReadOnly, rst_ado.Fields("id").Value.ToString)
                                                If Not rst_log_opr.EOF Then
                                                    a = rst_log_opr.Fields.Count
                                                    XlsWriter1.WriteLine("    <ss:Row>")
                                                    Dim max_col_t As Integer = rst_log_opr.Fields.Count
                                                    For a = 1 To rst_log_opr.Fields.Count
                                                        XlsWriter1.WriteLine(String.Format("      <ss:Cell ss:StyleID=""1""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst_log_opr.Fields(a - 1).Name))
                                                    Next
                                                    XlsWriter1.WriteLine("    </ss:Row>")
                                                    max_col_t = rst_log_opr.Fields.Count - 1
                                                    If Not rst_log_opr.EOF Or Not rst_log_opr.BOF Then
                                                        rst_log_opr.MoveFirst()
                                                    End If
                                                    Do While Not rst_log_opr.EOF
                                                        XlsWriter1.WriteLine("    <ss:Row>")
                                                        For a = 0 To max_col_t
                                                            Dim texto4 As String = ""
                                                            If Not IsDBNull(rst_log_opr.Fields(a).Value) Then
                                                                texto4 = Format(valida_textbox_excel(rst_log_opr.Fields(a).Value.ToString))
                                                            Else
                                                                texto4 = ""
                                                            End If
                                                            If texto4 = Nothing Then
                                                                texto4 = ""
                                                            End If
                                                            XlsWriter1.WriteLine(String.Format("      <ss:Cell ss:StyleID=""2""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", texto4.ToString))
                                                        Next
                                                        XlsWriter1.WriteLine("    </ss:Row>")
                                                        rst_log_opr.MoveNext()
                                                    Loop
                                                End If
                                                rst_log_opr.Close()
                                                rst_log_opr = Nothing
                                                ' Only reachable with Completo checked, exactly as
                                                ' in the all-clients export.
                                                If CheckBox3.Checked Then
                                                    Dim dbs_ado_hst As New ADODB.Connection
                                                    Dim rst_ado_hst As New ADODB.Recordset
                                                    Try
                                                        ' A separate history connection is opened for each
                                                        ' visit and closed before the next one.
                                                        If carga_db(dbs_ado_hst, "hst_Tellatra") Then
                                                            Dim fecha_aux_hst As String
                                                            Dim fecha_aux2_hst As String
                                                            Dim hora_aux_hst As String
                                                            Dim hora_aux2_hst As String
                                                            ' Start and end of the visit are reparsed as dates,
                                                            ' and only their yyyy-MM-dd part is used.
                                                            fecha_aux_hst = Format(DateTime.Parse(rst_ado.Fields("fecha_ini").Value.ToString), "yyyy-MM-dd")
                                                            fecha_aux2_hst = Format(DateTime.Parse(rst_ado.Fields("fecha_fin").Value.ToString), "yyyy-MM-dd")
                                                            hora_aux_hst = Format(DateTime.Parse("00:00:01"), "HH:mm:ss")
                                                            hora_aux2_hst = Format(DateTime.Parse("23:59:00"), "HH:mm:ss")
                                                            ' The history table is chosen from the visit's
                                                            ' account; the account, both dates and both times
                                                            ' are bound as parameters in marker order.
                                                            abrir_consulta(rst_ado_hst, "select fecha,hora,cuenta_mst,num_part,tipo,nombre,particion,codigo,descripcion,comentario,opr,linea,receptor,prioridad" & _
                                                                             " from  t_" & rst_ado.Fields("cuenta").Value.ToString & "historia where cuenta_mst = ?" & _
                                                                             " and concat(fecha,' ',hora) between concat(?,' ',?) and concat(?,' ',?)" & _
                                                                             " order by fecha, hora, cuenta_mst, num_part asc", dbs_ado_hst, ADODB.LockTypeEnum.adLockReadOnly, _
                                                                             rst_ado.Fields("cuenta").Value.ToString, fecha_aux_hst, hora_aux_hst, fecha_aux2_hst, hora_aux2_hst)
                                                            If Not rst_ado_hst.EOF Then
                                                                a = rst_ado_hst.Fields.Count
                                                                XlsWriter1.WriteLine("    <ss:Row>")
                                                                Dim max_col_hst As Integer = rst_ado_hst.Fields.Count
                                                                For a = 1 To rst_ado_hst.Fields.Count
                                                                    XlsWriter1.WriteLine(String.Format("      <ss:Cell ss:StyleID=""1""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst_ado_hst.Fields(a - 1).Name))
                                                                Next
                                                                XlsWriter1.WriteLine("    </ss:Row>")
                                                                max_col_hst = rst_ado_hst.Fields.Count - 1
                                                                If Not rst_ado_hst.EOF Or Not rst_ado_hst.BOF Then
                                                                    rst_ado_hst.MoveFirst()
                                                                End If
                                                                Do While Not rst_ado_hst.EOF
                                                                    ' Keeps only events whose priority reads as 1, 2 or
                                                                    ' 3; other rows are read and skipped.
                                                                    If Val(rst_ado_hst.Fields("prioridad").Value.ToString) > 0 And Val(rst_ado_hst.Fields("prioridad").Value.ToString) < 4 Then
                                                                        XlsWriter1.WriteLine("    <ss:Row>")
                                                                        For a = 0 To max_col_hst
                                                                            Dim texto4 As String = ""
                                                                            If Not IsDBNull(rst_ado_hst.Fields(a).Value) Then
                                                                                texto4 = Format(valida_textbox_excel(rst_ado_hst.Fields(a).Value.ToString))
                                                                            Else
                                                                                texto4 = ""
                                                                            End If
                                                                            If texto4 = Nothing Then
                                                                                texto4 = ""
                                                                            End If
                                                                            XlsWriter1.WriteLine(String.Format("      <ss:Cell ss:StyleID=""2""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", texto4.ToString))
                                                                        Next
                                                                        XlsWriter1.WriteLine("    </ss:Row>")
                                                                    End If
                                                                    rst_ado_hst.MoveNext()
                                                                Loop
                                                            End If
                                                            ' The history objects are released per visit so the
                                                            ' next account's table is queried on a new
                                                            ' connection.
                                                            rst_ado_hst.Close()
                                                            rst_ado_hst = Nothing
                                                            dbs_ado_hst.Close()
                                                            dbs_ado_hst = Nothing
                                                        End If
                                                    Catch ex As Exception
                                                        ' History errors are absorbed here; the sheet is
                                                        ' still closed and the loop moves on to the next
                                                        ' visit.
                                                        Err.Clear()
                                                        If rst_ado_hst IsNot Nothing Then
                                                            If rst_ado_hst.State > 0 Then
                                                                rst_ado_hst.Close()
                                                            End If
                                                            rst_ado_hst = Nothing
                                                        End If
                                                        If dbs_ado_hst IsNot Nothing Then
                                                            If dbs_ado_hst.State > 0 Then
                                                                dbs_ado_hst.Close()
                                                            End If
                                                            dbs_ado_hst = Nothing
                                                        End If
                                                    End Try
                                                End If
                                                XlsWriter1.WriteLine("  </ss:Table>")
                                                XlsWriter1.WriteLine("</ss:Worksheet>")
                                                ' Moves to the client's next visit, which ends the
                                                ' loop after the last one.
                                                rst_ado.MoveNext()
                                            End While
                                        End If
                                        ' Reached only if no exception interrupted the writing
                                        ' above.
                                        XlsWriter1.WriteLine("</ss:Workbook>")
                                        XlsWriter1.Close()
                                    Catch ex As Exception
                                        ' Shows the error and leaves the partly written file as it
                                        ' is; cleanup follows after the branches.
                                        MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
                                        Err.Clear()
                                    Finally
                                        XlsWriter1.Close()
                                        XlsWriter1 = Nothing
                                    End Try
                                Else
                                    ' No file name was available, so nothing is written.
                                    If idioma = "English" Then
                                        MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                                    Else
                                        MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                                    End If
                                End If
                            Else
                                ' On-screen report for this client's visits, starting from the
                                ' first row as opened.
                                report(rst_ado, dbs_ado)
                            End If
                        End If
                    End If
                    ' Shared cleanup for both branches after the export or the report. The report
                    ' path shows Frm_reportes modally, so these closes run only after the report
                    ' window is dismissed.
                    rst_ado.Close()
                    rst_ado = Nothing
                    dbs_ado.Close()
                    dbs_ado = Nothing
                End If
                ' Also reached when carga_db fails, so the cursor is reset in that case as well.
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            ' Shows the error text and restores the cursor for any failure that was not handled
            ' inside the export.
            MsgBox(ex.Message)
            Err.Clear()
            Me.Cursor = Cursors.Default
            If rst_ado IsNot Nothing Then
                If rst_ado.State > 0 Then
                    rst_ado.Close()
                End If
                rst_ado = Nothing
            End If
            If dbs_ado IsNot Nothing Then
                If dbs_ado.State > 0 Then
                    dbs_ado.Close()
                End If
                dbs_ado = Nothing
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Fills the reportviewer object's DataTables from the visit recordset, one row per visit, and
    ''' adds zone, log and history rows per visit when the check boxes ask for them. It then hands
    ''' the object to Frm_reportes. The tables and columns named here must exist in reportviewer, or
    ''' the assignment fails and the whole method ends in its Catch, which shows the error.
    ''' </summary>
    Private Sub report(ByVal rst_ado As ADODB.Recordset, ByVal dbs_ado As ADODB.Connection)
        Try
            ' carga_logo is given the fresh reportviewer before any rows are added.
            Dim rpt_mantenimientos As New reportviewer
            carga_logo(rpt_mantenimientos)
            ' Visit table of the report; the rows added below are read from it by Frm_reportes
            ' through cargar_mantenimientos.
            Dim tbl_mantenimientos As DataTable = rpt_mantenimientos.Tables("mantenimientos")

            ' Reads forward from the recordset's current position without rewinding. Button1_Click
            ' calls it right after the query, so it starts at the first visit.
            Do While rst_ado.EOF <> True
                Dim rows_mantenim As DataRow
                ' Each visit field starts as an empty string, so a null database value ends up as
                ' "" in the report instead of DBNull.
                Dim texto As String = ""
                Dim texto1 As String = ""
                Dim texto2 As String = ""
                Dim texto3 As String = ""
                Dim texto4 As String = ""
                Dim texto5 As String = ""
                Dim texto6 As String = ""
                Dim texto7 As String = ""
                Dim texto8 As String = ""
                Dim texto9 As String = ""
                Dim texto10 As String = ""
                Dim texto11 As String = ""
                Dim texto12 As String = ""
                Dim texto13 As String = ""
                Dim texto14 As String = ""
                Dim texto15 As String = ""
                Dim texto16 As String = ""
                Dim texto17 As String = ""
                Dim texto18 As String = ""
                Dim texto19 As String = ""
                Dim texto20 As String = ""
                Dim texto21 As String = ""
                Dim texto22 As String = ""
                Dim id_cliente As String = ""
                ' Same pattern for all 23 fields: the text is copied only when the value is not
                ' DBNull.
                If Not IsDBNull(rst_ado.Fields("nombre").Value) Then
                    texto = rst_ado.Fields("nombre").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("cuenta").Value) Then
                    texto1 = rst_ado.Fields("cuenta").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("tecnico").Value) Then
                    texto2 = rst_ado.Fields("tecnico").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("fecha_ini").Value) Then
                    texto3 = rst_ado.Fields("fecha_ini").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("fecha_fin").Value) Then
                    texto4 = rst_ado.Fields("fecha_fin").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("eventos_linea_r").Value) Then
                    texto5 = rst_ado.Fields("eventos_linea_r").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("eventos_linea_v").Value) Then
                    texto6 = rst_ado.Fields("eventos_linea_v").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("eventos_red_r").Value) Then
                    texto7 = rst_ado.Fields("eventos_red_r").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("eventos_red_v").Value) Then
                    texto8 = rst_ado.Fields("eventos_red_v").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("falla_bateria_r").Value) Then
                    texto9 = rst_ado.Fields("falla_bateria_r").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("falla_bateria_v").Value) Then
                    texto10 = rst_ado.Fields("falla_bateria_v").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("falla_ac_v").Value) Then
                    texto11 = rst_ado.Fields("falla_ac_v").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("falla_ac_r").Value) Then
                    texto12 = rst_ado.Fields("falla_ac_r").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("dls_linea_r").Value) Then
                    texto13 = rst_ado.Fields("dls_linea_r").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("dls_linea_v").Value) Then
                    texto14 = rst_ado.Fields("dls_linea_v").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("dls_red_r").Value) Then
                    texto15 = rst_ado.Fields("dls_red_r").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("dls_red_v").Value) Then
                    texto16 = rst_ado.Fields("dls_red_v").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("dialer_r").Value) Then
                    texto17 = rst_ado.Fields("dialer_r").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("dialer_v").Value) Then
                    texto18 = rst_ado.Fields("dialer_v").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("falla_sirena_r").Value) Then
                    texto19 = rst_ado.Fields("falla_sirena_r").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("falla_sirena_v").Value) Then
                    texto20 = rst_ado.Fields("falla_sirena_v").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("observaciones").Value) Then
                    texto21 = rst_ado.Fields("observaciones").Value.ToString
                End If
                If Not IsDBNull(rst_ado.Fields("culminado").Value) Then
                    texto22 = rst_ado.Fields("culminado").Value.ToString
                End If

                ' The row is created from the table so it carries the table's columns; values are
                ' then assigned by column name.
                rows_mantenim = tbl_mantenimientos.NewRow()
                rows_mantenim("nombre") = texto
                rows_mantenim("cuenta") = texto1
                rows_mantenim("tecnico") = texto2
                rows_mantenim("fecha_ini") = texto3
                rows_mantenim("fecha_fin") = texto4
                ' Several source fields land in columns with shorter names, such as eventos_ into
                ' evt_ and falla_bateria_ into falla_bat_. The mapping is by name, so a new field
                ' needs both a read above and a matching column here.
                rows_mantenim("evt_linea_r") = texto5
                rows_mantenim("evt_linea_v") = texto6
                rows_mantenim("evt_red_r") = texto7
                rows_mantenim("evt_red_v") = texto8
                rows_mantenim("falla_bat_r") = texto9
                rows_mantenim("falla_bat_v") = texto10
                rows_mantenim("falla_ac_v") = texto11
                rows_mantenim("falla_ac_r") = texto12
                rows_mantenim("dls_linea_r") = texto13
                rows_mantenim("dls_linea_v") = texto14
                rows_mantenim("dls_red_r") = texto15
                rows_mantenim("dls_red_v") = texto16
                rows_mantenim("dialer_r") = texto17
                rows_mantenim("dialer_v") = texto18
                rows_mantenim("falla_sirena_r") = texto19
                rows_mantenim("falla_sirena_v") = texto20
                rows_mantenim("observaciones") = texto21
                rows_mantenim("culminado") = texto22
                ' The visit's id is stored as id_cli, the key that ties this row to its zone and
                ' log rows, whose id_cli holds the same value.
                rows_mantenim("id_cli") = rst_ado.Fields("id").Value
                tbl_mantenimientos.Rows.Add(rows_mantenim)

                ' id_cliente holds the visit id as text. The check below compares it with 0, which
                ' Visual Basic does numerically, so a visit with an id of 0 or less gets no detail
                ' rows.
                id_cliente = rst_ado.Fields("id").Value

                ' Completo adds detail rows; the zone, log and history blocks all sit inside it,
                ' behind the id check.
                If CheckBox2.Checked Then
                    'Zonas
                    If id_cliente > 0 Then
                        Dim rst_zonas As New ADODB.Recordset
                        ' Same link as in the export: zonas.id_cli is matched against the visit
                        ' id, and the rows are sorted by zona.
                        abrir_consulta(rst_zonas, "select * from zonas where id_cli = ? order by zona asc", dbs_ado, ADODB.LockTypeEnum.adLockReadOnly, id_cliente)
                        If Not rst_zonas.EOF Then
                            ' The report's zone table is fetched only when there is at least one
                            ' zone row to add.
                            Dim tbl_zonas As DataTable = rpt_mantenimientos.Tables("zonas_mant")
                            Dim rows_mantenim_z As DataRow
                            Do While Not rst_zonas.EOF
                                Dim texto23 As String = ""
                                Dim texto24 As String = ""
                                Dim texto25 As String = ""
                                ' Only these three zone fields are null-checked. The others are
                                ' converted with ToString directly, which turns a DBNull into an
                                ' empty string.
                                If Not IsDBNull(rst_zonas.Fields("correccion").Value) Then
                                    texto23 = rst_zonas.Fields("correccion").Value.ToString
                                End If
                                If Not IsDBNull(rst_zonas.Fields("prueba_r").Value) Then
                                    texto24 = rst_zonas.Fields("prueba_r").Value.ToString
                                End If
                                If Not IsDBNull(rst_zonas.Fields("prueba_v").Value) Then
                                    texto25 = rst_zonas.Fields("prueba_v").Value.ToString
                                End If

                                rows_mantenim_z = tbl_zonas.NewRow()
                                ' zona, cuenta_mst, num_part and descripcion are copied as text;
                                ' id_cli from the zone row equals the visit id used in the query.
                                rows_mantenim_z("zona") = rst_zonas.Fields("zona").Value.ToString
                                rows_mantenim_z("cuenta_mst") = rst_zonas.Fields("cuenta_mst").Value.ToString
                                rows_mantenim_z("num_part") = rst_zonas.Fields("num_part").Value.ToString
                                rows_mantenim_z("descripcion") = rst_zonas.Fields("descripcion").Value.ToString
                                rows_mantenim_z("correccion") = texto23
                                rows_mantenim_z("prueba_r") = texto24
                                rows_mantenim_z("prueba_v") = texto25
                                rows_mantenim_z("id_cli") = rst_zonas.Fields("id_cli").Value.ToString
                                tbl_zonas.Rows.Add(rows_mantenim_z)

                                rst_zonas.MoveNext()
                            Loop

                            ' Only local references are dropped; the rows stay in the reportviewer
                            ' table.
                            tbl_zonas = Nothing
                            rows_mantenim_z = Nothing
                        End If
                        rst_zonas.Close()
                        rst_zonas = Nothing

                        'Log de Operaciones
                        Dim rst_log_opr As New ADODB.Recordset
                        ' Log rows for the same visit, in fecha then hora order, copied as five
                        ' text columns.
                        abrir_consulta(rst_log_opr, "select * from log_opr where id_cli = ? order by fecha,hora asc", dbs_ado, ADODB.LockTypeEnum.adLockReadOnly, id_cliente)
                        If Not rst_log_opr.EOF Then
                            Dim tbl_log_oprs As DataTable = rpt_mantenimientos.Tables("log_opr_mant")
                            Dim rows_mantenim_t As DataRow
                            Do While Not rst_log_opr.EOF

                                rows_mantenim_t = tbl_log_oprs.NewRow()
                                rows_mantenim_t("operador") = rst_log_opr.Fields("operador").Value.ToString
                                rows_mantenim_t("cuenta_mst") = rst_log_opr.Fields("cuenta_mst").Value.ToString
                                rows_mantenim_t("fecha") = rst_log_opr.Fields("fecha").Value.ToString
                                rows_mantenim_t("hora") = rst_log_opr.Fields("hora").Value.ToString
                                rows_mantenim_t("id_cli") = rst_log_opr.Fields("id_cli").Value.ToString
                                tbl_log_oprs.Rows.Add(rows_mantenim_t)

                                rst_log_opr.MoveNext()
                            Loop

                            tbl_log_oprs = Nothing
                            rows_mantenim_t = Nothing
                        End If
                        rst_log_opr.Close()
                        rst_log_opr = Nothing

                        ' History, as in the export, is reachable only with Completo checked.
                        If CheckBox3.Checked Then
                            'Historia
                            Dim dbs_ado_hst As New ADODB.Connection
                            Dim rst_ado_hst As New ADODB.Recordset
                            Try
                                ' Each visit opens its own connection to the history database.
                                If carga_db(dbs_ado_hst, "hst_Tellatra") Then
                                    Dim fecha_aux_hst As String
                                    Dim fecha_aux2_hst As String
                                    Dim hora_aux_hst As String
                                    Dim hora_aux2_hst As String
                                    ' texto3 and texto4 hold the visit dates as text. An empty one
                                    ' (a null in the database) makes DateTime.Parse throw, and the
                                    ' Catch below absorbs it, so that visit simply gets no
                                    ' history.
                                    fecha_aux_hst = Format(DateTime.Parse(texto3), "yyyy-MM-dd")
                                    fecha_aux2_hst = Format(DateTime.Parse(texto4), "yyyy-MM-dd")
                                    ' Same window as in the export: 00:00:01 on the start date to
                                    ' 23:59:00 on the end date, compared as joined date and time
                                    ' strings.
                                    hora_aux_hst = Format(DateTime.Parse("00:00:01"), "HH:mm:ss")
                                    hora_aux2_hst = Format(DateTime.Parse("23:59:00"), "HH:mm:ss")
                                    ' The table is picked from texto1, the visit's account, so
                                    ' each account reads its own t_ table; the account is also
                                    ' bound as cuenta_mst.
                                    abrir_consulta(rst_ado_hst, "select fecha,hora,cuenta_mst,num_part,tipo,nombre,particion,codigo,descripcion,comentario,opr,linea,receptor,prioridad" & _
                                                     " from  t_" & texto1 & "historia where cuenta_mst = ?" & _
                                                     " and concat(fecha,' ',hora) between concat(?,' ',?) and concat(?,' ',?)" & _
                                                     " order by fecha, hora, cuenta_mst, num_part asc", dbs_ado_hst, ADODB.LockTypeEnum.adLockReadOnly, _
                                                     texto1, fecha_aux_hst, hora_aux_hst, fecha_aux2_hst, hora_aux2_hst)
                                    If Not rst_ado_hst.EOF Then
                                        Dim tbl_report_mant_hst As DataTable = rpt_mantenimientos.Tables("report_mant_hst")
                                        Dim rows_mantenim_hst As DataRow
                                        Do While Not rst_ado_hst.EOF
                                            ' Only priorities 1 to 3 become report rows; every
                                            ' other row is read and passed over.
                                            If Val(rst_ado_hst.Fields("prioridad").Value.ToString) > 0 And Val(rst_ado_hst.Fields("prioridad").Value.ToString) < 4 Then

                                                rows_mantenim_hst = tbl_report_mant_hst.NewRow()
                                                rows_mantenim_hst("cuenta_mst") = rst_ado_hst.Fields("cuenta_mst").Value.ToString
                                                rows_mantenim_hst("fecha") = rst_ado_hst.Fields("fecha").Value.ToString
                                                rows_mantenim_hst("hora") = rst_ado_hst.Fields("hora").Value.ToString
                                                ' The event's nombre field goes into the nom_cuenta
                                                ' column; the remaining columns keep their source
                                                ' names.
                                                rows_mantenim_hst("nom_cuenta") = rst_ado_hst.Fields("nombre").Value.ToString
                                                rows_mantenim_hst("num_part") = rst_ado_hst.Fields("num_part").Value.ToString
                                                rows_mantenim_hst("particion") = rst_ado_hst.Fields("particion").Value.ToString
                                                rows_mantenim_hst("tipo") = rst_ado_hst.Fields("tipo").Value.ToString
                                                rows_mantenim_hst("codigo") = rst_ado_hst.Fields("codigo").Value.ToString
                                                rows_mantenim_hst("descripcion") = rst_ado_hst.Fields("descripcion").Value.ToString
                                                rows_mantenim_hst("comentario") = rst_ado_hst.Fields("comentario").Value.ToString
                                                rows_mantenim_hst("opr") = rst_ado_hst.Fields("opr").Value.ToString
                                                rows_mantenim_hst("linea") = rst_ado_hst.Fields("linea").Value.ToString
                                                rows_mantenim_hst("receptor") = rst_ado_hst.Fields("receptor").Value.ToString
                                                tbl_report_mant_hst.Rows.Add(rows_mantenim_hst)

                                            End If
                                            rst_ado_hst.MoveNext()
                                        Loop

                                        tbl_report_mant_hst = Nothing
                                        rows_mantenim_hst = Nothing
                                    End If
                                    ' Closed per visit, before the next account's history table is
                                    ' queried.
                                    rst_ado_hst.Close()
                                    rst_ado_hst = Nothing
                                    dbs_ado_hst.Close()
                                    dbs_ado_hst = Nothing
                                End If
                            Catch ex As Exception
                                ' Any history failure is cleared here after closing what is still
                                ' open; the visit and its zone and log rows stay in the report.
                                Err.Clear()
                                If rst_ado_hst IsNot Nothing Then
                                    If rst_ado_hst.State > 0 Then
                                        rst_ado_hst.Close()
                                    End If
                                    rst_ado_hst = Nothing
                                End If
                                If dbs_ado_hst IsNot Nothing Then
                                    If dbs_ado_hst.State > 0 Then
                                        dbs_ado_hst.Close()
                                    End If
                                    dbs_ado_hst = Nothing
                                End If
                            End Try
                        End If
                    End If
                End If
                ' Next visit; the loop ends at EOF of the visit recordset.
                rst_ado.MoveNext()
            Loop

            ' Frm_reportes is opened only when at least one visit row was added. Button1_Click
            ' already leaves early on an empty result, so this normally holds.
            If Not tbl_mantenimientos Is Nothing Then
                If tbl_mantenimientos.Rows.Count > 0 Then
                    ' cargar_mantenimientos receives the filled reportviewer; the ShowDialog call
                    ' below keeps this method, and Button1_Click, waiting until the report window
                    ' is closed.
                    My.Forms.Frm_reportes.cargar_mantenimientos(rpt_mantenimientos)
                    ' ShowDialog needs a top-level form, so TopLevel is set before the call.
                    My.Forms.Frm_reportes.TopLevel = True
                    My.Forms.Frm_reportes.ShowDialog()
                End If
            End If
        Catch ex As Exception
            ' Any exception here, from a missing table or column to a failed query, ends the
            ' method with its message shown and no report window.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Drops the form's references to the shared ADO objects; on a normal run Button1_Click has
    ''' already closed them.
    ''' </summary>
    Private Sub Frm_rep_log_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        dbs_ado = Nothing
        rst_ado = Nothing
    End Sub
    ''' <summary>
    ''' The designer turns off the control box, so Escape and the Salir menu item are the ways this
    ''' form closes itself.
    ''' </summary>
    Private Sub Frm_rep_log_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Prepares the form: applies the language, resets the options, sets both dates to today and
    ''' fills the client list from the global dbs connection.
    ''' </summary>
    Private Sub Frm_rep_log_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Called before the Try, so an exception from it is not caught by this handler.
        Call lengua.lgj_frm_rep_mant()
        Try
            ComboBox1.Text = CBool(False)
            CheckBox2.Checked = False
            CheckBox1.Checked = False
            ' Both pickers start on today's local date; taking its Date part drops the time.
            DateTimePicker1.Value = (Now.ToUniversalTime).ToLocalTime.Date
            DateTimePicker2.Value = (Now.ToUniversalTime).ToLocalTime.Date

            ' The list is rebuilt on every load, so clients added since the last opening appear.
            ComboBox1.Items.Clear()
            ' The empty item is the all-clients choice that Button1_Click tests for. Sorted keeps
            ' it first, since an empty string sorts before any other text.
            ComboBox1.Items.Add("")
            Dim rst_ado5 As New ADODB.Recordset
            ' Same station rule as the visit query: a positive var_estacion lists only that
            ' station's clients.
            If var_estacion > 0 Then
                abrir_consulta(rst_ado5, "Select cuenta,nombre from cliente where estacion = ?", dbs, ADODB.LockTypeEnum.adLockReadOnly, var_estacion)
            Else
                ' With no values to bind, the recordset is opened directly on the SQL text.
                rst_ado5.Open("Select cuenta,nombre from cliente", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            Do While rst_ado5.EOF <> True
                ' Clients with a null name are left out of the list.
                If Not IsDBNull(rst_ado5.Fields("nombre").Value) Then
                    ' The "nombre - cuenta" shape is what Button1_Click relies on when it takes
                    ' the account from the last four characters.
                    ComboBox1.Items.Add(rst_ado5.Fields("nombre").Value.ToString & " - " & rst_ado5.Fields("cuenta").Value.ToString)
                End If
                rst_ado5.MoveNext()
            Loop
            rst_ado5.Close()
            rst_ado5 = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Key filter that lets letters, digits and control keys such as Backspace through, and rejects
    ''' everything else by marking the key as handled.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (Char.IsLetterOrDigit(e.KeyChar)) Then
            e.Handled = False
        ElseIf (Char.IsControl(e.KeyChar)) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Menu alternative to Escape for closing the form.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
