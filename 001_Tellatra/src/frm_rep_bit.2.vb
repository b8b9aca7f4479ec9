' Builds an activity-log report for a chosen date and time range by reading monthly databases.
' Button1_Click prepares the form-level in-memory ADODB recordset rst1_ado, then for each month in
' the range checks whether a database named bit_ plus month and year exists and calls db_reports
' on it. db_reports scans every table whose name starts with t_ and appends the rows that fall
' inside the range to rst1_ado. The sorted recordset then goes either to reporte_excel or to
' DataReport, which copies it into a DataTable and shows Frm_reportes. rst1_ado is shared state:
' it is recreated on load and on each click, closed after reporting and dropped when the form
' closes.
Imports System.IO
Imports System.Data.SqlClient
Imports ADODB

Public Class frm_rep_bit
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Collects the matching rows from all monthly databases. It must have its fields appended and
    ''' be opened before db_reports runs, because AddNew writes to those field names.
    ''' </summary>
    Dim rst1_ado As New ADODB.Recordset
    Dim db_name As String
    ''' <summary>
    ''' db_ch1 holds the end month, counted as year * 12 + month - 1, for the month loop in
    ''' Button1_Click.
    ''' </summary>
    Dim db_ch, db_ch1 As Integer
    ''' <summary>
    ''' db_file holds the database name for the month currently being checked in Button1_Click.
    ''' </summary>
    Dim db_file, db_file1, db_file2 As String

    ''' <summary>
    ''' Copies every record from the recordset's current position to EOF into the rpt_bitacora table
    ''' of a new Reportes dataset, each value as a string. It uses the raw fecha and hora fields,
    ''' not the reformatted fecha_r and hora_r, and skips particion.
    ''' </summary>
    Private Sub DataReport(ByVal rst3_ado As ADODB.Recordset)
        'rst3_ado hace referencia al recordset donde se encuentra los datos para realizar el reporte 
        Dim row As DataRow
        Dim rpt_bit As New Reportes
        Dim table As DataTable = rpt_bit.Tables("rpt_bitacora")
        While Not rst3_ado.EOF
            row = table.NewRow()
            row("fecha") = rst3_ado.Fields("fecha").Value.ToString
            row("hora") = rst3_ado.Fields("hora").Value.ToString
            row("nombre") = rst3_ado.Fields("nombre").Value.ToString
            row("cuenta_mst") = rst3_ado.Fields("cuenta_mst").Value.ToString
            row("num_part") = rst3_ado.Fields("num_part").Value.ToString
            row("tipo") = rst3_ado.Fields("tipo").Value.ToString
            row("descripcion") = rst3_ado.Fields("descripcion").Value.ToString
            row("codigo") = rst3_ado.Fields("codigo").Value.ToString
            row("comentario") = rst3_ado.Fields("comentario").Value.ToString
            row("opr") = rst3_ado.Fields("opr").Value.ToString
            table.Rows.Add(row)
            rst3_ado.MoveNext()
        End While
        ' With no rows the report form is never opened, and a warning is shown in the selected
        ' language instead.
        If table.Rows.Count > 0 Then
            Frm_reportes.cargar_bitacora(rpt_bit)
            Frm_reportes.TopLevel = True
            Frm_reportes.ShowDialog()
        Else
            If idioma = "English" Then
                MsgBox("There Is no Registration for the Report", MsgBoxStyle.Exclamation)
            Else
                MsgBox("No Existen Registros del Reporte", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the named database through carga_db and appends each in-range row from every t_ table
    ''' to rst1_ado. On any error it shows the message, closes whatever is still open and abandons
    ''' the rest of this database. Button1_Click then carries on with the next month.
    ''' </summary>
    Private Sub db_reports(ByVal db_file As String)
        'db_file var que hace referencia al nombre de la definición de la base de datos 
        Dim rst As ADODB.Recordset = Nothing
        Dim cnn As ADODB.Connection = Nothing
        Dim rst2 As ADODB.Recordset = Nothing
        Try

            Dim fecha, hora, hora2, fecha1 As String
            Dim fecha_reg As String
            Dim hora_reg As String

            Dim fec As Date

            rst = New ADODB.Recordset
            cnn = New ADODB.Connection
            rst2 = New ADODB.Recordset

            carga_db(cnn, db_file)
            ' The restriction array is catalog, schema, table name and table type, so only objects
            ' of type "Table" are listed. The filter then keeps names starting with t_.
            rst2 = cnn.OpenSchema(ADODB.SchemaEnum.adSchemaTables, New Object() {Nothing, Nothing, Nothing, "Table"})
            rst2.Filter = "table_name like 't_*' "

            'recorremos toda la tabla
            While Not rst2.EOF

                'fecha & hora donde se definen los rangos de fechas y horas a buscar 
                fecha1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ' The zero-padded fixed-width formats make a plain string comparison order these
                ' values like dates and times. For example, "2024/02/05" sorts before
                ' "2024/11/01".
                fecha = Format(DateTimePicker2.Value, "yyyy/MM/dd")
                hora2 = Format(DateTimePicker3.Value, "HH:mm:ss")
                hora = Format(DateTimePicker4.Value, "HH:mm:ss")

                'ubica la cuenta, esto permite nombrar personalizadamente la db
                Dim db_name As String = rst2.Fields("table_name").Value.ToString

                ' 2 is adOpenDynamic and 1 is adLockReadOnly. The whole table is read, and the
                ' date filtering happens row by row below.
                rst.Open("select * from " & rst2.Fields("table_name").Value.ToString, cnn, 2, 1)

                While Not rst.EOF

                    'lee el registro donde se encuantra la cuenta, contraseña y tipo 
                    If Not IsDBNull(rst.Fields("cuenta_mst").Value) Then

                        'variables a utilizar en la comparación de fechas
                        fecha_reg = ""
                        hora_reg = ""
                        fec = rst.Fields("fecha").Value

                        fecha_reg = Format(fec, "yyyy/MM/dd")
                        hora_reg = Format(rst.Fields("hora").Value, "HH:mm:ss")

                        ' And binds tighter than Or, so the time bounds only apply on the first
                        ' and last day. Example with a range from 2024/03/01 08:00:00 to
                        ' 2024/03/03 17:00:00: a row at 2024/03/01 07:30:00 is rejected, any time
                        ' on 2024/03/02 passes, and 2024/03/03 16:59:59 passes while 17:00:00
                        ' fails because the comparison is strict. When both dates are the same
                        ' day, both time bounds apply.
                        If fecha_reg >= fecha1 AndAlso fecha_reg <= fecha AndAlso (hora_reg > hora2 And fecha_reg = fecha1 Or fecha_reg > fecha1) AndAlso (hora_reg < hora And fecha_reg = fecha Or fecha_reg < fecha) Then
                            With rst1_ado
                                .AddNew()
                                .Fields("cuenta_mst").Value = rst.Fields("cuenta_mst").Value.ToString
                                .Fields("fecha").Value = rst.Fields("fecha").Value.ToString
                                .Fields("hora").Value = rst.Fields("hora").Value.ToString
                                Dim farg As Date
                                farg = rst.Fields("fecha").Value
                                ' fecha_r and hora_r keep display text (dd/MM/yyyy and HH:mm:ss),
                                ' while fecha and hora keep the source values for sorting.
                                .Fields("fecha_r").Value = Format(farg, "dd/MM/yyyy")
                                .Fields("hora_r").Value = Format(rst.Fields("hora").Value, "HH:mm:ss")
                                .Fields("particion").Value = rst.Fields("particion").Value.ToString
                                .Fields("nombre").Value = valida_text_rep(rst.Fields("nombre").Value.ToString)
                                .Fields("tipo").Value = rst.Fields("tipo").Value.ToString
                                .Fields("codigo").Value = rst.Fields("codigo").Value.ToString
                                .Fields("descripcion").Value = valida_text_rep(rst.Fields("descripcion").Value.ToString)
                                .Fields("num_part").Value = rst.Fields("num_part").Value.ToString
                                .Fields("comentario").Value = valida_text_rep(rst.Fields("comentario").Value.ToString)
                                .Fields("opr").Value = rst.Fields("opr").Value.ToString
                            End With
                        End If
                    End If
                    rst.MoveNext()
                End While
                ' Closing here lets the same Recordset object be reopened for the next table.
                rst.Close()
                rst2.MoveNext()
            End While
            rst2.Close()
            cnn.Close()
            rst2 = Nothing
            cnn = Nothing

        Catch ex As Exception
            MsgBox(ex.Message)
            If rst IsNot Nothing AndAlso rst.State = ADODB.ObjectStateEnum.adStateOpen Then rst.Close()
            If rst2 IsNot Nothing AndAlso rst2.State = ADODB.ObjectStateEnum.adStateOpen Then rst2.Close()
            If cnn IsNot Nothing AndAlso cnn.State = ADODB.ObjectStateEnum.adStateOpen Then cnn.Close()
            Err.Clear()
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frm_rep_bit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Drops the form's reference to the collected recordset when the form closes.
        rst1_ado = Nothing
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim i As Integer
            ' When the start date is after the end date, a warning is shown and
            ' nothing is queried.
            If DateTimePicker1.Value.Date > DateTimePicker2.Value.Date Then
                If idioma = "English" Then
                    MsgBox("Correct the Date Range")
                Else
                    MsgBox("Corrija el Intervalo de Fechas")
                End If
            Else
                Me.Cursor = Cursors.WaitCursor
                ' A new recordset is built on each click, so rows from an earlier report never
                ' carry over.
                rst1_ado = New ADODB.Recordset
                With rst1_ado.Fields
                    .Append("cuenta_mst", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("fecha", ADODB.DataTypeEnum.adDate, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("hora", ADODB.DataTypeEnum.adDate, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("fecha_r", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("hora_r", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("particion", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("nombre", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("tipo", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("codigo", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("descripcion", ADODB.DataTypeEnum.adVarWChar, 1000, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("num_part", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("comentario", ADODB.DataTypeEnum.adLongVarWChar, 1000, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("opr", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                End With
                ' 2 is adOpenDynamic and 3 is adLockOptimistic. Opening without a source or
                ' connection gives a standalone recordset that AddNew can write to.
                rst1_ado.Open(, , 2, 3)

                ' The months are counted as year * 12 + month - 1, so a range may cross a
                ' year boundary.
                i = DateTimePicker1.Value.Year * 12 + DateTimePicker1.Value.Month - 1
                db_ch1 = DateTimePicker2.Value.Year * 12 + DateTimePicker2.Value.Month - 1
                ' Example: November 2023 gives 2023 * 12 + 10 = 24286 and February 2024 gives 2024
                ' * 12 + 1 = 24289. The loop visits bit_112023, bit_122023, bit_12024 and
                ' bit_22024.
                If i < db_ch1 Or db_ch1 = i Then
                    For i = i To db_ch1
                        ' The year and month come from the month count. The month is not zero-padded,
                        ' so month 3 gives "bit_3" followed by the four-digit year.
                        db_file = ((i Mod 12) + 1) & (i \ 12)
                        db_file = "bit_" + db_file
                        ' Looks up a schema with exactly this name, with single quotes doubled.
                        ' Months that have no database are skipped without a message.
                        rs.Open("select schema_name from schemata WHERE schema_name = '" & Replace(db_file, "'", "''") & "'", base_ver)
                        If rs.EOF = False Then
                            db_reports(db_file)
                        End If
                        rs.Close()
                    Next
                End If
                ' Orders the rows by account, then num_part, then fecha and hora, before either
                ' output path reads them.
                rst1_ado.Sort = "cuenta_mst,num_part,fecha,hora"

                ' When checked, the rows are exported to a spreadsheet file instead of being shown
                ' in the report viewer.
                If CheckBox1.Checked = True Then

                    If idioma = "English" Then
                        SaveFileDialog1.Filter = "Exel File xls|*.xls"
                        SaveFileDialog1.Title = "Save as"
                    Else
                        SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                        SaveFileDialog1.Title = "Guardar Como"
                    End If
                    ' A cancelled dialog or an empty file name means no file was chosen, so nothing is exported.
                    If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                        reporte_excel(rst1_ado, SaveFileDialog1.FileName)
                    Else
                        If idioma = "English" Then
                            MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                        Else
                            MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                        End If
                    End If
                Else
                    DataReport(rst1_ado)
                End If
            End If
            ' The date-error branch leaves the recordset unopened, so the state check keeps Close
            ' from being called on a closed recordset.
            If rst1_ado.State = ADODB.ObjectStateEnum.adStateOpen Then
                rst1_ado.Close()
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is restored here too, since the wait cursor may have been set before the
            ' failure.
            MsgBox(ex.Message)
            Err.Clear()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frm_rep_bit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, just like the Salir menu item.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frm_rep_bit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the form's language texts before the controls get their defaults.
        lengua.lgj_frm_rep_bit()
        Try
            CheckBox1.Checked = False
            rst1_ado = New ADODB.Recordset
            ' Both dates default to today and the times to 00:00:00 through 23:59:00, so an
            ' immediate click covers the current day.
            DateTimePicker1.Text = FormatDateTime(Now, DateFormat.ShortDate)
            DateTimePicker2.Text = FormatDateTime(Now, DateFormat.ShortDate)
            DateTimePicker3.Text = "00:00:00"
            DateTimePicker4.Text = FormatDateTime("23:59:00", DateFormat.LongTime)

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try


    End Sub

    Private Sub frm_rep_bit_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged

    End Sub
End Class
