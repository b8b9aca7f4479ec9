''' <summary>
''' Report of the digital board (Pizarra Digital, Frm_averia): the averia rows of dbs whose fecha
''' falls between the two dates, for the client chosen in ComboBox1 ("nombre - cuenta", as stored in
''' averia.cliente) or for every client when it is empty. The rows go into the rpt_averia table of a
''' Reportes DataSet shown by Frm_reportes.cargar_reporte_averia, or, with CheckBox1, into an Excel
''' file through reporte_excel.
''' </summary>
Public Class Frm_rep_averia
    Dim lengua As New lenguaje

    ''' <summary>
    ''' Fills the client combo as the other report forms do; with a station above 0 only its
    ''' clients. The empty entry means every client.
    ''' </summary>
    Private Sub carga_cb()
        Try
            ComboBox1.Items.Clear()
            ' The empty first entry stands for every client; Load selects it, so by default the
            ' report covers all clients.
            ComboBox1.Items.Add("")
            Dim rs As New ADODB.Recordset
            ' Val of a non-numeric station label gives 0, which falls through to listing every
            ' client.
            If Val(Frmmon.Label12.Text) > 0 Then
                rs.Open("select cuenta, nombre from cliente where estacion = " & Val(Frmmon.Label12.Text) & " order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                rs.Open("select cuenta, nombre from cliente order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            Do While Not rs.EOF
                ' Text is built as "nombre - cuenta" because Button1 compares it for exact
                ' equality with averia.cliente.
                ComboBox1.Items.Add(rs.Fields("nombre").Value.ToString & " - " & rs.Fields("cuenta").Value.ToString)
                rs.MoveNext()
            Loop
            rs.Close()
            rs = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Frm_rep_averia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lengua.lgj_frm_rep_averia()
        ' Both pickers start on today, so the default range is the current day only.
        DateTimePicker1.Value = Now
        DateTimePicker2.Value = Now
        CheckBox1.Checked = False
        carga_cb()
        ComboBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' True when the stored date text lies in the chosen range, comparing dates only.
    ''' </summary>
    Private Function en_rango(ByVal fecha As String) As Boolean
        ' A fecha that does not parse as a date excludes the row instead of raising an error.
        If Not IsDate(fecha) Then
            Return False
        End If
        ' CDate follows the current culture's date settings; both sides drop the time, so the
        ' range includes both end days whole.
        Dim dia As Date = CDate(fecha).Date
        Return dia >= DateTimePicker1.Value.Date AndAlso dia <= DateTimePicker2.Value.Date
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim rst As New ADODB.Recordset
        Try
            ' A start after the end is refused before any query runs.
            If DateTimePicker1.Value.Date > DateTimePicker2.Value.Date Then
                If idioma = "English" Then
                    MsgBox("Correct the Date Range")
                Else
                    MsgBox("Corrija el Intervalo de Fechas")
                End If
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' ComboBox1.Text is used, so typed text is matched exactly like a listed entry.
            If ComboBox1.Text <> "" Then
                Dim cmd As New ADODB.Command
                cmd.ActiveConnection = dbs
                cmd.CommandText = "select * from averia where cliente = ? order by fecha asc, hora asc"
                cmd.Parameters.Append(cmd.CreateParameter("cliente", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(ComboBox1.Text)), ComboBox1.Text))
                rst.Open(cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                ' The date range is not in either query; all rows of the client (or all clients)
                ' are read and en_rango filters them in memory in both output branches.
                rst.Open("select * from averia order by fecha asc, hora asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            End If

            ' These names are the averia columns read, the fields of the Excel recordset, and the
            ' rpt_averia columns, so dr(campo) needs columns with these names.
            Dim campos() As String = {"fecha", "hora", "cliente", "fecha_r", "hora_r", "dtecnico", "detalle", "comentario"}
            If CheckBox1.Checked = True Then
                ' The rows in range are copied into an in-memory recordset, which reporte_excel
                ' writes out with these field names as the header row.
                Dim rst_excel As New ADODB.Recordset
                For Each campo As String In campos
                    ' Fields must be appended before Open; each value is stored via ToString, so
                    ' null columns become empty text.
                    rst_excel.Fields.Append(campo, ADODB.DataTypeEnum.adVarWChar, 4000, ADODB.FieldAttributeEnum.adFldIsNullable)
                Next
                ' Opening with no source creates an in-memory recordset with no connection to dbs.
                rst_excel.Open()
                Dim filas As Integer = 0
                Do While Not rst.EOF
                    If en_rango(rst.Fields("fecha").Value.ToString) Then
                        rst_excel.AddNew()
                        For Each campo As String In campos
                            rst_excel.Fields(campo).Value = rst.Fields(campo).Value.ToString
                        Next
                        rst_excel.Update()
                        filas += 1
                    End If
                    rst.MoveNext()
                Loop
                ' filas counts rows in range; with none, no file dialog is shown.
                If filas > 0 Then
                    ' Rewinds so the recordset sits on its first row when passed to reporte_excel.
                    rst_excel.MoveFirst()
                    If idioma = "English" Then
                        SaveFileDialog1.Filter = "Exel File xls|*.xls"
                        SaveFileDialog1.Title = "Save as"
                    Else
                        SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                        SaveFileDialog1.Title = "Guardar Como"
                    End If
                    ' Cleared before showing, so an empty name afterwards means the dialog was
                    ' cancelled; the dialog result itself is not checked.
                    SaveFileDialog1.FileName = ""
                    SaveFileDialog1.ShowDialog()
                    If SaveFileDialog1.FileName <> "" Then
                        reporte_excel(rst_excel, SaveFileDialog1.FileName)
                    Else
                        If idioma = "English" Then
                            MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                        Else
                            MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                        End If
                    End If
                Else
                    sin_registros()
                End If
                rst_excel.Close()
                rst_excel = Nothing
            Else
                ' A new Reportes DataSet each run keeps rows of an earlier run out of this report.
                Dim reporte As New Reportes
                Dim dt As DataTable = reporte.Tables("rpt_averia")
                Do While Not rst.EOF
                    If en_rango(rst.Fields("fecha").Value.ToString) Then
                        Dim dr As DataRow = dt.NewRow
                        For Each campo As String In campos
                            dr(campo) = rst.Fields(campo).Value.ToString
                        Next
                        dt.Rows.Add(dr)
                    End If
                    rst.MoveNext()
                Loop
                If dt.Rows.Count > 0 Then
                    ' The report is loaded before ShowDialog, and only when at least one row
                    ' matched.
                    Frm_reportes.cargar_reporte_averia(reporte)
                    Frm_reportes.TopLevel = True
                    Frm_reportes.ShowDialog()
                Else
                    sin_registros()
                End If
            End If
            rst.Close()
            rst = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
            ' An error part-way through reading can leave rst open, so it is closed here.
            If rst IsNot Nothing AndAlso rst.State > 0 Then
                rst.Close()
            End If
        Finally
            ' Runs on every exit, including the early Exit Sub and errors, so the wait cursor is
            ' always reset.
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub sin_registros()
        If idioma = "English" Then
            MsgBox("There Is no Registration for the Report", MsgBoxStyle.Exclamation)
        Else
            MsgBox("No Existen Registros del Reporte", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub Frm_rep_averia_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
