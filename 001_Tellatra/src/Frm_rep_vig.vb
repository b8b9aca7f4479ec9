' Produces three kinds of report from the dbs_vigilancia connection: rows from registros, rows
' from registros_repo, or entries from novedades, each limited to a date range and optionally to
' one client or to the operator's station. On load the form resets its controls and fills the
' client list from the separate dbs connection through carga_cb. Button1 checks the inputs and
' runs the query, using consulta_param when a client is chosen. It then either writes the
' recordset to an .xls file through reporte_excel or copies its rows into a table of a
' reportviewer that Frm_reportes shows modally. All of this relies on the shared globals dbs,
' dbs_vigilancia, idioma and est_num_opr and on the default instances Frmmon and Frm_reportes.
Imports System.Data.OleDb
Imports System.IO
Imports ADODB
Imports ADODB.Recordset
Imports ADODB.Stream
Imports System.Net.Mime.MediaTypeNames

Public Class Frm_rep_vig
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Refills ComboBox1 with one "nombre - cuenta" entry per client, sorted by name, after a
    ''' leading empty entry that means "no client filter". Button1 later reads the account back from
    ''' the end of this text, so the item format and the filter logic must change together.
    ''' </summary>
    Private Sub carga_cb()
        Try
            ComboBox1.Items.Clear()
            ComboBox1.Items.Add("")
            Dim rs As New ADODB.Recordset
            ' Val returns 0 for blank or non-numeric text, so any such label lists every client. A
            ' label of "3" limits the list to rows with estacion = 3.
            If Val(Frmmon.Label12.Text) <= 0 Then
                rs.Open("select cuenta, nombre from cliente order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Else
                rs.Open("select cuenta, nombre from cliente  where estacion = " & Val(Frmmon.Label12.Text) & " order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End If
            Do While Not rs.EOF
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

    ''' <summary>
    ''' Wraps a query that holds one ? placeholder in a command on dbs_vigilancia, with valor bound
    ''' as that placeholder's input parameter. Passing the command as the Recordset source, with no
    ''' connection argument, makes Open use the command's own connection.
    ''' </summary>
    Private Function consulta_param(ByVal sql As String, ByVal valor As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs_vigilancia
        cmd.CommandText = sql
        ' The declared size is the value's length but never below 1, so an empty string still gets
        ' a positive size for this variable-length Unicode type.
        cmd.Parameters.Append(cmd.CreateParameter("valor", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(valor.Length, 1), valor))
        Return cmd
    End Function

    ''' <summary>
    ''' Resets the filters on every load so that a reopened form starts with today-to-today, no
    ''' client, no export and no report type. It then reloads the client list.
    ''' </summary>
    Private Sub Frm_rep_vig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' FormatDateTime returns the short-date text of the local current time, and assigning it
        ' back to Value yields today with no time part. Both pickers therefore start equal, which
        ' passes the range check in Button1.
        DateTimePicker1.Value = FormatDateTime(Now.ToUniversalTime.ToLocalTime, vbShortDate)
        DateTimePicker2.Value = FormatDateTime(Now.ToUniversalTime.ToLocalTime, vbShortDate)
        ComboBox1.Text = ""
        CheckBox1.Checked = False
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        carga_cb()
    End Sub

    ''' <summary>
    ''' Escape closes the form, like the Salir menu item. A form receives KeyDown for keys typed
    ''' into its child controls only when KeyPreview is enabled.
    ''' </summary>
    Private Sub Frm_rep_vig_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the selected report: it validates the inputs, queries one table, then either exports
    ''' the recordset or fills a viewer table and shows it. The two early exits happen before the
    ''' wait cursor is set, so they leave nothing to restore.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim rs As New ADODB.Recordset
        Try
            ' Compares the full DateTime values, time of day included. The SQL below uses only the
            ' date part of each.
            If DateTimePicker1.Value > DateTimePicker2.Value Then
                If idioma = "English" Then
                    MsgBox("Correct the Date Range")
                Else
                    MsgBox("Corrija el Intervalo de Fechas")
                End If
                Exit Sub
            End If

            ' The three radio buttons select registros, registros_repo or novedades. With none
            ' checked there is no query to run.
            If RadioButton1.Checked = False And RadioButton2.Checked = False And RadioButton3.Checked = False Then
                If idioma = "English" Then
                    MsgBox("Choose Report Type")
                Else
                    MsgBox("Elija un Tipo de Reporte")
                End If

                Exit Sub
            End If

            ' From here on, both the normal end of the method and the Catch block put the cursor
            ' back to Default.
            Cursor = Cursors.WaitCursor

            ' Both ends of the range are inclusive strings for BETWEEN. Picking the same day twice
            ' covers that day from 00:00:00 through 23:59:59.
            Dim fecha_ini As String = Format(DateTimePicker1.Value, "yyyy-MM-dd")
            fecha_ini = fecha_ini & " 00:00:00"
            Dim fecha_fin As String = Format(DateTimePicker2.Value, "yyyy-MM-dd")
            fecha_fin = fecha_fin & " 23:59:59"
            ' A new reportviewer is created on each click, so rows from an earlier run are not
            ' added to this one through this object.
            Dim reporte As New reportviewer
            carga_logo(reporte)
            ' Each of the three branches follows the same shape: client query or station/all
            ' query, then export or table fill, then show the viewer only if the table has rows.
            If RadioButton1.Checked Then
                Dim table As DataTable
                table = reporte.Tables("rpt_ctr_vig")
                If ComboBox1.Text <> "" Then
                    ' Right(..., 4) takes the last four characters of the "nombre - cuenta" item
                    ' as the account. For example, "Norte - 1042" gives "1042", which is bound to
                    ' the ? that is compared with cuenta_mst. The dates are placed into the SQL
                    ' text; only the account is a parameter.
                    rs.Open(consulta_param("select * from registros where fecha between '" & fecha_ini & "' and '" & fecha_fin & "' and cuenta_mst = ?", Microsoft.VisualBasic.Right(ComboBox1.Text, 4)), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    If Not rs.EOF Then
                        ' When export is checked, the recordset goes to the file and no rows are
                        ' added to the viewer table on this path.
                        If CheckBox1.Checked = True Then
                            If idioma = "English" Then
                                SaveFileDialog1.Filter = "Exel File xls|*.xls"
                                SaveFileDialog1.Title = "Save as"
                            Else
                                SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                                SaveFileDialog1.Title = "Guardar Como"
                            End If

                            ' The file is written only when the dialog is confirmed with a
                            ' non-empty name. Cancelling only shows a message, and the recordset
                            ' is still closed below.
                            If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                                reporte_excel(rs, SaveFileDialog1.FileName)
                            Else
                                If idioma = "English" Then
                                    MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                                Else
                                    MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                                End If
                            End If
                        Else
                            ' Each field is stored as its ToString text, so a Null field becomes
                            ' an empty string in the viewer table instead of a DBNull.
                            Do While Not rs.EOF
                                Dim rowS As DataRow = table.NewRow()
                                rowS("cliente") = rs.Fields("cliente").Value.ToString
                                rowS("cuenta_mst") = rs.Fields("cuenta_mst").Value.ToString
                                rowS("vigilante") = rs.Fields("vigilante").Value.ToString
                                rowS("fecha") = rs.Fields("fecha").Value.ToString
                                rowS("empresa") = rs.Fields("empresa").Value.ToString
                                rowS("turno") = rs.Fields("turno").Value.ToString
                                rowS("puestos") = rs.Fields("puestos").Value.ToString
                                rowS("evento") = rs.Fields("evento").Value.ToString
                                rowS("latitud") = rs.Fields("latitud").Value.ToString
                                rowS("longitud") = rs.Fields("longitud").Value.ToString
                                rowS("id_disp") = rs.Fields("id_disp").Value.ToString
                                table.Rows.Add(rowS)
                                rs.MoveNext()
                            Loop
                        End If
                    End If

                    rs.Close()
                    rs = Nothing
                Else
                    ' Without a client, the range is limited to the operator's station when
                    ' est_num_opr is positive, and covers every station otherwise. The number is
                    ' written into the SQL as a quoted literal.
                    If est_num_opr > 0 Then
                        rs.Open("select * from registros where fecha between '" & fecha_ini & "' AND '" & fecha_fin & "' and estacion = '" & est_num_opr & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    Else
                        rs.Open("select * from registros where fecha between '" & fecha_ini & "' AND '" & fecha_fin & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    End If
                    If Not rs.EOF Then
                        Dim cliente As String = ComboBox1.Text
                        If CheckBox1.Checked = True Then
                            If idioma = "English" Then
                                SaveFileDialog1.Filter = "Exel File xls|*.xls"
                                SaveFileDialog1.Title = "Save as"
                            Else
                                SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                                SaveFileDialog1.Title = "Guardar Como"
                            End If

                            If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                                reporte_excel(rs, SaveFileDialog1.FileName)
                            Else
                                If idioma = "English" Then
                                    MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                                Else
                                    MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                                End If
                            End If
                        Else
                            Do While Not rs.EOF
                                Dim rowS As DataRow = table.NewRow()
                                rowS("cliente") = rs.Fields("cliente").Value.ToString
                                rowS("cuenta_mst") = rs.Fields("cuenta_mst").Value.ToString
                                rowS("vigilante") = rs.Fields("vigilante").Value.ToString
                                rowS("fecha") = rs.Fields("fecha").Value.ToString
                                rowS("empresa") = rs.Fields("empresa").Value.ToString
                                rowS("turno") = rs.Fields("turno").Value.ToString
                                rowS("puestos") = rs.Fields("puestos").Value.ToString
                                rowS("evento") = rs.Fields("evento").Value.ToString
                                rowS("latitud") = rs.Fields("latitud").Value.ToString
                                rowS("longitud") = rs.Fields("longitud").Value.ToString
                                rowS("id_disp") = rs.Fields("id_disp").Value.ToString

                                table.Rows.Add(rowS)
                                rs.MoveNext()
                            Loop
                        End If
                    End If

                    rs.Close()
                    rs = Nothing
                End If
                ' The viewer opens only when the table holds rows. An empty result, or an export
                ' run that added nothing here, ends with no window.
                If Not (table Is Nothing) Then
                    If table.Rows.Count > 0 Then
                        Frm_reportes.cargar_reporte_vig_crt(reporte)
                        Frm_reportes.TopLevel = True
                        ' ShowDialog is modal, so this handler waits until the report window
                        ' closes before it goes on to clear its references.
                        Frm_reportes.ShowDialog()
                    End If
                End If
                table = Nothing
            ElseIf RadioButton2.Checked Then
                Dim table As DataTable
                table = reporte.Tables("rpt_vig_repo")
                If ComboBox1.Text <> "" Then
                    ' Same account extraction as the first branch, but it queries registros_repo.
                    ' Rows here carry puesto and no vigilante, turno or evento.
                    rs.Open(consulta_param("select * from registros_repo where fecha between '" & fecha_ini & "' and '" & fecha_fin & "' and cuenta_mst = ?", Microsoft.VisualBasic.Right(ComboBox1.Text, 4)), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    If Not rs.EOF Then
                        If CheckBox1.Checked = True Then
                            If idioma = "English" Then
                                SaveFileDialog1.Filter = "Exel File xls|*.xls"
                                SaveFileDialog1.Title = "Save as"
                            Else
                                SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                                SaveFileDialog1.Title = "Guardar Como"
                            End If

                            If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                                reporte_excel(rs, SaveFileDialog1.FileName)
                            Else
                                If idioma = "English" Then
                                    MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                                Else
                                    MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                                End If
                            End If
                        Else
                            Do While Not rs.EOF
                                Dim rowS As DataRow = table.NewRow()
                                rowS("cliente") = rs.Fields("cliente").Value.ToString
                                rowS("cuenta_mst") = rs.Fields("cuenta_mst").Value.ToString
                                rowS("fecha") = rs.Fields("fecha").Value.ToString
                                rowS("empresa") = rs.Fields("empresa").Value.ToString
                                rowS("latitud") = rs.Fields("latitud").Value.ToString
                                rowS("longitud") = rs.Fields("longitud").Value.ToString
                                rowS("puesto") = rs.Fields("puesto").Value.ToString
                                rowS("id_disp") = rs.Fields("id_disp").Value.ToString
                                table.Rows.Add(rowS)
                                rs.MoveNext()
                            Loop
                        End If
                    End If

                    rs.Close()
                    rs = Nothing
                Else
                    If est_num_opr > 0 Then
                        ' This station/all query for registros_repo is opened with optimistic
                        ' locking. The other queries in this method are read-only.
                        rs.Open("select * from registros_repo where fecha between '" & fecha_ini & "' AND '" & fecha_fin & "' and estacion = '" & est_num_opr & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    Else
                        rs.Open("select * from registros_repo where fecha between '" & fecha_ini & "' AND '" & fecha_fin & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                    End If
                    If Not rs.EOF Then
                        Dim cliente As String = ComboBox1.Text
                        If CheckBox1.Checked = True Then
                            If idioma = "English" Then
                                SaveFileDialog1.Filter = "Exel File xls|*.xls"
                                SaveFileDialog1.Title = "Save as"
                            Else
                                SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                                SaveFileDialog1.Title = "Guardar Como"
                            End If

                            If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                                reporte_excel(rs, SaveFileDialog1.FileName)
                            Else
                                If idioma = "English" Then
                                    MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                                Else
                                    MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                                End If
                            End If
                        Else
                            Do While Not rs.EOF
                                Dim rowS As DataRow = table.NewRow()
                                rowS("cliente") = rs.Fields("cliente").Value.ToString
                                rowS("cuenta_mst") = rs.Fields("cuenta_mst").Value.ToString
                                rowS("fecha") = rs.Fields("fecha").Value.ToString
                                rowS("empresa") = rs.Fields("empresa").Value.ToString
                                rowS("latitud") = rs.Fields("latitud").Value.ToString
                                rowS("longitud") = rs.Fields("longitud").Value.ToString
                                rowS("puesto") = rs.Fields("puesto").Value.ToString
                                rowS("id_disp") = rs.Fields("id_disp").Value.ToString
                                table.Rows.Add(rowS)
                                rs.MoveNext()
                            Loop
                        End If
                    End If

                    rs.Close()
                    rs = Nothing
                End If
                If Not (table Is Nothing) Then
                    If table.Rows.Count > 0 Then
                        Frm_reportes.cargar_reporte_vig_repo(reporte)
                        Frm_reportes.TopLevel = True
                        Frm_reportes.ShowDialog()
                    End If
                End If
                table = Nothing
            ElseIf RadioButton3.Checked Then
                Dim table As DataTable
                table = reporte.Tables("novedades")
                If ComboBox1.Text <> "" Then
                    rs = New ADODB.Recordset
                    ' For novedades, date and time sit in separate columns, so concat(fecha,'
                    ' ',hora) builds one string that is compared as text with the inclusive
                    ' bounds. This matches chronological order only while both columns use the
                    ' same zero-padded yyyy-MM-dd and HH:mm:ss layout as the bounds. Here the
                    ' whole item text, name and account together, is bound as the value compared
                    ' with cliente.
                    rs.Open(consulta_param("select * from novedades where concat(fecha,' ',hora) between '" & fecha_ini & "' and '" & fecha_fin & "' and cliente = ?", ComboBox1.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    If Not rs.EOF Then
                        If CheckBox1.Checked = True Then
                            If idioma = "English" Then
                                SaveFileDialog1.Filter = "Exel File xls|*.xls"
                                SaveFileDialog1.Title = "Save as"
                            Else
                                SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                                SaveFileDialog1.Title = "Guardar Como"
                            End If

                            If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                                reporte_excel(rs, SaveFileDialog1.FileName)
                            Else
                                If idioma = "English" Then
                                    MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                                Else
                                    MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                                End If
                            End If
                        Else
                            Do While Not rs.EOF
                                Dim rowS As DataRow = table.NewRow()
                                rowS("cliente") = rs.Fields("cliente").Value.ToString
                                rowS("fecha") = rs.Fields("fecha").Value.ToString
                                rowS("hora") = rs.Fields("hora").Value.ToString
                                rowS("empresa") = rs.Fields("empresa").Value.ToString
                                rowS("vigilante") = rs.Fields("vigilante").Value.ToString
                                rowS("comentario") = rs.Fields("comentario").Value.ToString
                                rowS("id_disp") = rs.Fields("id_disp").Value.ToString

                                table.Rows.Add(rowS)
                                rs.MoveNext()
                            Loop
                        End If
                    End If

                    rs.Close()
                    rs = Nothing
                Else
                    rs = New ADODB.Recordset
                    If est_num_opr > 0 Then
                        ' Same station rule as the other branches, applied to the concatenated
                        ' date-time text of novedades.
                        rs.Open("select * from novedades where concat(fecha,' ',hora) between '" & fecha_ini & "' and '" & fecha_fin & "' and estacion = '" & est_num_opr & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    Else
                        rs.Open("select * from novedades where concat(fecha,' ',hora) between '" & fecha_ini & "' and '" & fecha_fin & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    End If
                    If Not rs.EOF Then
                        Dim cliente As String = ComboBox1.Text
                        If CheckBox1.Checked = True Then
                            If idioma = "English" Then
                                SaveFileDialog1.Filter = "Exel File xls|*.xls"
                                SaveFileDialog1.Title = "Save as"
                            Else
                                SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                                SaveFileDialog1.Title = "Guardar Como"
                            End If

                            If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                                reporte_excel(rs, SaveFileDialog1.FileName)
                            Else
                                If idioma = "English" Then
                                    MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                                Else
                                    MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                                End If
                            End If
                        Else
                            Do While Not rs.EOF
                                Dim rowS As DataRow = table.NewRow()
                                rowS("cliente") = rs.Fields("cliente").Value.ToString
                                rowS("fecha") = rs.Fields("fecha").Value.ToString
                                rowS("hora") = rs.Fields("hora").Value.ToString
                                rowS("empresa") = rs.Fields("empresa").Value.ToString
                                rowS("vigilante") = rs.Fields("vigilante").Value.ToString
                                rowS("comentario") = rs.Fields("comentario").Value.ToString
                                rowS("id_disp") = rs.Fields("id_disp").Value.ToString

                                table.Rows.Add(rowS)
                                rs.MoveNext()
                            Loop
                        End If
                    End If

                    rs.Close()
                    rs = Nothing
                End If
                ' Unlike the first two branches, this one clears the table reference only when the
                ' table exists.
                If table IsNot Nothing Then
                    If (table.Rows.Count > 0) Then
                        Frm_reportes.cargar_reporte_vig_novedades(reporte)
                        Frm_reportes.TopLevel = True
                        Frm_reportes.ShowDialog()
                    End If
                    table = Nothing
                End If
            End If
            ' Reached only when no exception occurred. On an error the Catch block resets the
            ' cursor and leaves reporte to go out of scope.
            reporte = Nothing
            Cursor = Cursors.Default
        Catch ex As Exception
            ' rs is Nothing once a branch has already closed it, and stays closed when Open itself
            ' failed. The check closes it only if it is still open, so a leftover open recordset
            ' is not left behind.
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            MsgBox(ex.Message)
            Err.Clear()
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
