''' <summary>
''' Report window filled once by revisa_datos when the form loads; the Excel export then reads the
''' lists back cell by cell. Both depend on the same twelve-column layout: account, customer,
''' partition, partition number, date, time, code, type, description, address, city, ID. A column
''' added or moved in revisa_datos must be mirrored in the export's SubItems indexes.
''' Language-dependent texts are chosen by comparing the shared idioma value with "English"; any
''' other value gives Spanish.
''' </summary>
Public Class Frm_est_hst

    ''' <summary>
    ''' Created with the form; Load calls its lgj_frm_est_hst before the title and columns are set.
    ''' </summary>
    Dim lengua As New lenguaje


    ''' <summary>
    ''' Copies every row of both lists into an in-memory ADO recordset with no connection, then
    ''' passes it to reporte_excel with the chosen file name. Rows from ListView1 come first and are
    ''' marked estado "Normal"; rows from ListView2 follow and are marked "Fail" or "Falla". Fields
    ''' are filled by name, so the recordset's own field order (fecha before particion, and so on)
    ''' need not match the list's column order.
    ''' </summary>
    Private Sub ExportarAExcelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportarAExcelToolStripMenuItem.Click
        Dim rs_tmp As New ADODB.Recordset
        Dim contador As Integer
        Dim contador1 As Integer
        Try
            ' Field definitions use ADO's numeric enum values: 202 is adVarWChar (up to 255
            ' characters here), 203 is adLongVarWChar for comentario, and attribute 32 is
            ' adFldIsNullable.
            With rs_tmp.Fields
                .Append("cuenta_mst", 202, 255, 32)
                .Append("fecha", 202, 255, 32)
                .Append("hora", 202, 255, 32)
                .Append("particion", 202, 255, 32)
                .Append("nom_cuenta", 202, 255, 32)
                .Append("tipo", 202, 255, 32)
                .Append("codigo", 202, 255, 32)
                .Append("descripcion", 202, 255, 32)
                .Append("num_part", 202, 255, 32)
                .Append("comentario", 203, 1000, 32)
                .Append("direccion", 202, 255, 32)
                .Append("ciudad", 202, 255, 32)
                .Append("identificacion", 202, 255, 32)
                .Append("estado", 202, 100, 32)

            End With

            ' Opening after the fields are appended creates an empty, disconnected recordset; ADO
            ' does not accept Fields.Append on an open recordset, so every field must be defined
            ' above this call.
            rs_tmp.Open()

            If ListView1.Items.Count > 0 Then
                For contador = 0 To ListView1.Items.Count - 1
                    ' AddNew makes the new row current, so the assignments below go into it; the
                    ' next AddNew saves this row before starting another, so no explicit Update is
                    ' needed.
                    rs_tmp.AddNew()
                    ' Both branches store a string, so an empty cell is written as an empty
                    ' string. SubItems indexes 1 to 11 follow the column order built in
                    ' revisa_datos, and a row with fewer sub-items would throw and end the export
                    ' through the Catch.
                    If ListView1.Items.Item(contador).Text <> "" Then
                        rs_tmp.Fields("cuenta_mst").Value = ListView1.Items.Item(contador).Text
                    Else
                        rs_tmp.Fields("cuenta_mst").Value = ""
                    End If
                    If ListView1.Items.Item(contador).SubItems.Item(1).Text <> "" Then
                        rs_tmp.Fields("nom_cuenta").Value = ListView1.Items.Item(contador).SubItems.Item(1).Text
                    Else
                        rs_tmp.Fields("nom_cuenta").Value = ""
                    End If
                    If ListView1.Items.Item(contador).SubItems.Item(2).Text <> "" Then
                        rs_tmp.Fields("particion").Value = ListView1.Items.Item(contador).SubItems.Item(2).Text
                    Else
                        rs_tmp.Fields("particion").Value = ""
                    End If
                    If ListView1.Items.Item(contador).SubItems.Item(3).Text <> "" Then
                        rs_tmp.Fields("num_part").Value = ListView1.Items.Item(contador).SubItems.Item(3).Text
                    Else
                        rs_tmp.Fields("num_part").Value = ""
                    End If
                    If ListView1.Items.Item(contador).SubItems.Item(4).Text <> "" Then
                        rs_tmp.Fields("fecha").Value = ListView1.Items.Item(contador).SubItems.Item(4).Text
                    Else
                        rs_tmp.Fields("fecha").Value = ""
                    End If
                    If ListView1.Items.Item(contador).SubItems.Item(5).Text <> "" Then
                        rs_tmp.Fields("hora").Value = ListView1.Items.Item(contador).SubItems.Item(5).Text
                    Else
                        rs_tmp.Fields("hora").Value = ""
                    End If
                    If ListView1.Items.Item(contador).SubItems.Item(6).Text <> "" Then
                        rs_tmp.Fields("codigo").Value = ListView1.Items.Item(contador).SubItems.Item(6).Text
                    Else
                        rs_tmp.Fields("codigo").Value = ""
                    End If
                    If ListView1.Items.Item(contador).SubItems.Item(7).Text <> "" Then
                        rs_tmp.Fields("tipo").Value = ListView1.Items.Item(contador).SubItems.Item(7).Text
                    Else
                        rs_tmp.Fields("tipo").Value = ""
                    End If
                    If ListView1.Items.Item(contador).SubItems.Item(8).Text <> "" Then
                        rs_tmp.Fields("descripcion").Value = ListView1.Items.Item(contador).SubItems.Item(8).Text
                    Else
                        rs_tmp.Fields("descripcion").Value = ""
                    End If
                    If ListView1.Items.Item(contador).SubItems.Item(9).Text <> "" Then
                        rs_tmp.Fields("direccion").Value = ListView1.Items.Item(contador).SubItems.Item(9).Text
                    Else
                        rs_tmp.Fields("direccion").Value = ""
                    End If
                    If ListView1.Items.Item(contador).SubItems.Item(10).Text <> "" Then
                        rs_tmp.Fields("ciudad").Value = ListView1.Items.Item(contador).SubItems.Item(10).Text
                    Else
                        rs_tmp.Fields("ciudad").Value = ""
                    End If
                    If ListView1.Items.Item(contador).SubItems.Item(11).Text <> "" Then
                        rs_tmp.Fields("identificacion").Value = ListView1.Items.Item(contador).SubItems.Item(11).Text
                    Else
                        rs_tmp.Fields("identificacion").Value = ""
                    End If
                    ' Rows from the today list are always tagged "Normal", in either language.
                    rs_tmp.Fields("estado").Value = "Normal"
                Next

            End If

            ' Late or silent partitions are appended after the normal ones, so the recordset holds
            ' the two groups in that order.
            If ListView2.Items.Count > 0 Then
                For contador1 = 0 To ListView2.Items.Count - 1
                    rs_tmp.AddNew()
                    If ListView2.Items.Item(contador1).Text <> "" Then
                        rs_tmp.Fields("cuenta_mst").Value = ListView2.Items.Item(contador1).Text
                    Else
                        rs_tmp.Fields("cuenta_mst").Value = ""
                    End If
                    If ListView2.Items.Item(contador1).SubItems.Item(1).Text <> "" Then
                        rs_tmp.Fields("nom_cuenta").Value = ListView2.Items.Item(contador1).SubItems.Item(1).Text
                    Else
                        rs_tmp.Fields("nom_cuenta").Value = ""
                    End If
                    If ListView2.Items.Item(contador1).SubItems.Item(2).Text <> "" Then
                        rs_tmp.Fields("particion").Value = ListView2.Items.Item(contador1).SubItems.Item(2).Text
                    Else
                        rs_tmp.Fields("particion").Value = ""
                    End If
                    If ListView2.Items.Item(contador1).SubItems.Item(3).Text <> "" Then
                        rs_tmp.Fields("num_part").Value = ListView2.Items.Item(contador1).SubItems.Item(3).Text
                    Else
                        rs_tmp.Fields("num_part").Value = ""
                    End If
                    If ListView2.Items.Item(contador1).SubItems.Item(4).Text <> "" Then
                        rs_tmp.Fields("fecha").Value = ListView2.Items.Item(contador1).SubItems.Item(4).Text
                    Else
                        rs_tmp.Fields("fecha").Value = ""
                    End If
                    If ListView2.Items.Item(contador1).SubItems.Item(5).Text <> "" Then
                        rs_tmp.Fields("hora").Value = ListView2.Items.Item(contador1).SubItems.Item(5).Text
                    Else
                        rs_tmp.Fields("hora").Value = ""
                    End If
                    If ListView2.Items.Item(contador1).SubItems.Item(6).Text <> "" Then
                        rs_tmp.Fields("codigo").Value = ListView2.Items.Item(contador1).SubItems.Item(6).Text
                    Else
                        rs_tmp.Fields("codigo").Value = ""
                    End If
                    If ListView2.Items.Item(contador1).SubItems.Item(7).Text <> "" Then
                        rs_tmp.Fields("tipo").Value = ListView2.Items.Item(contador1).SubItems.Item(7).Text
                    Else
                        rs_tmp.Fields("tipo").Value = ""
                    End If
                    If ListView2.Items.Item(contador1).SubItems.Item(8).Text <> "" Then
                        rs_tmp.Fields("descripcion").Value = ListView2.Items.Item(contador1).SubItems.Item(8).Text
                    Else
                        rs_tmp.Fields("descripcion").Value = ""
                    End If
                    If ListView2.Items.Item(contador1).SubItems.Item(9).Text <> "" Then
                        rs_tmp.Fields("direccion").Value = ListView2.Items.Item(contador1).SubItems.Item(9).Text
                    Else
                        rs_tmp.Fields("direccion").Value = ""
                    End If
                    If ListView2.Items.Item(contador1).SubItems.Item(10).Text <> "" Then
                        rs_tmp.Fields("ciudad").Value = ListView2.Items.Item(contador1).SubItems.Item(10).Text
                    Else
                        rs_tmp.Fields("ciudad").Value = ""
                    End If
                    If ListView2.Items.Item(contador1).SubItems.Item(11).Text <> "" Then
                        rs_tmp.Fields("identificacion").Value = ListView2.Items.Item(contador1).SubItems.Item(11).Text
                    Else
                        rs_tmp.Fields("identificacion").Value = ""
                    End If
                    ' Only the status text depends on the language; every other cell is copied
                    ' exactly as in the ListView1 loop.
                    If idioma = "English" Then
                        rs_tmp.Fields("estado").Value = "Fail"
                    Else
                        rs_tmp.Fields("estado").Value = "Falla"
                    End If
                Next
            End If

            ' After any AddNew the cursor sits on the last added row, so EOF is False. It stays
            ' True only when both lists were empty, which leads to the no-records message instead
            ' of the save dialog.
            If rs_tmp.EOF <> True Then
                SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                SaveFileDialog1.Title = "Guardar Como"
                ' The export runs only when the dialog is confirmed and FileName is non-empty.
                If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                    ' reporte_excel receives the still-open recordset; it is closed only after
                    ' this call returns.
                    reporte_excel(rs_tmp, SaveFileDialog1.FileName)
                Else
                    If idioma = "English" Then
                        MsgBox("No file Selected", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                    End If

                End If

            Else
                If idioma = "English" Then
                    MsgBox("There are no Records")
                Else
                    MsgBox("No Existen Registros")
                End If

            End If
            If rs_tmp.EditMode <> ADODB.EditModeEnum.adEditNone Then rs_tmp.Update()
            rs_tmp.Close()
            rs_tmp = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            If rs_tmp IsNot Nothing AndAlso rs_tmp.State = ADODB.ObjectStateEnum.adStateOpen Then
                If rs_tmp.EditMode <> ADODB.EditModeEnum.adEditNone Then rs_tmp.CancelUpdate()
                rs_tmp.Close()
            End If
            rs_tmp = Nothing
            Err.Clear()
        End Try
    End Sub

    Private Sub Frm_est_hst_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' KeyPreview is True on the form, so the form sees Escape even while a list has focus. With
    ''' the control box hidden, Escape and the Salir item are the ways to close the window.
    ''' </summary>
    Private Sub Frm_est_hst_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyValue = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The lists are built synchronously on the UI thread. The wait cursor covers the whole query
    ''' pass, and the window stays unresponsive until revisa_datos returns.
    ''' </summary>
    Private Sub Frm_est_hst_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_est_hst()
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        If idioma = "English" Then
            Me.Text = "REPORT HISTORICAL EVENTS OF THE PAST PARTITIONS"
        Else
            Me.Text = "REPORTE HISTORICO DE LOS ULTIMOS EVENTOS DE LAS PARTICIONES"
        End If
        Me.Cursor = Cursors.WaitCursor
        revisa_datos()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds both lists from scratch. For each customer account (optionally limited to one
    ''' station) it reads every partition from particiones, then the first hist_cuentas row for that
    ''' account and partition number. A row dated today goes to ListView1 and any other date goes to
    ''' ListView2. A partition with no history row also goes to ListView2, with placeholder texts.
    ''' Each partition costs one client lookup and one history query, so the run time grows with the
    ''' partition count.
    ''' </summary>
    Private Sub revisa_datos()
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        ' Columns are cleared as well as items, so a second call does not stack another set of
        ' headers.
        ListView1.Columns.Clear()
        ListView2.Columns.Clear()
        If idioma = "English" Then
            ListView1.Columns.Add("ACCONT", 90, HorizontalAlignment.Left)
            ListView1.Columns.Add("CUSTOMER", 250, HorizontalAlignment.Left)
            ListView1.Columns.Add("PARTITION", 250, HorizontalAlignment.Left)
            ListView1.Columns.Add("NUM PART", 50, HorizontalAlignment.Center)
            ListView1.Columns.Add("DATE", 90, HorizontalAlignment.Center)
            ListView1.Columns.Add("TIME", 90, HorizontalAlignment.Center)
            ListView1.Columns.Add("CODE", 90, HorizontalAlignment.Center)
            ListView1.Columns.Add("TYPE", 250)
            ListView1.Columns.Add("DESCRIPTION", 300)
            ListView1.Columns.Add("ADDRESS", 300)
            ListView1.Columns.Add("CITY", 150)
            ListView1.Columns.Add("ID / RUC", 100)

            ListView2.Columns.Add("ACCONT", 90, HorizontalAlignment.Left)
            ListView2.Columns.Add("CUSTOMER", 250, HorizontalAlignment.Left)
            ListView2.Columns.Add("PARTITION", 250, HorizontalAlignment.Left)
            ListView2.Columns.Add("NUM PART", 50, HorizontalAlignment.Center)
            ListView2.Columns.Add("DATE", 90, HorizontalAlignment.Center)
            ListView2.Columns.Add("TIME", 90, HorizontalAlignment.Center)
            ListView2.Columns.Add("CODE", 90, HorizontalAlignment.Center)
            ListView2.Columns.Add("TYPE", 250)
            ListView2.Columns.Add("DESCRIPCION", 300)
            ListView2.Columns.Add("ADDRESS", 300)
            ListView2.Columns.Add("CITY", 150)
            ListView2.Columns.Add("ID / RUC", 100)
        Else
            ListView1.Columns.Add("CUENTA", 90, HorizontalAlignment.Left)
            ListView1.Columns.Add("CLIENTE", 250, HorizontalAlignment.Left)
            ListView1.Columns.Add("PARTICION", 250, HorizontalAlignment.Left)
            ListView1.Columns.Add("NUM PART", 50, HorizontalAlignment.Center)
            ListView1.Columns.Add("FECHA", 90, HorizontalAlignment.Center)
            ListView1.Columns.Add("HORA", 90, HorizontalAlignment.Center)
            ListView1.Columns.Add("CODIGO", 90, HorizontalAlignment.Center)
            ListView1.Columns.Add("TIPO", 250)
            ListView1.Columns.Add("DESCRIPCION", 300)
            ListView1.Columns.Add("DIRECCION", 300)
            ListView1.Columns.Add("CIUDAD", 150)
            ListView1.Columns.Add("ID / RUC", 100)

            ListView2.Columns.Add("CUENTA", 90, HorizontalAlignment.Left)
            ListView2.Columns.Add("CLIENTE", 250, HorizontalAlignment.Left)
            ListView2.Columns.Add("PARTICION", 250, HorizontalAlignment.Left)
            ListView2.Columns.Add("NUM PART", 50, HorizontalAlignment.Center)
            ListView2.Columns.Add("FECHA", 90, HorizontalAlignment.Center)
            ListView2.Columns.Add("HORA", 90, HorizontalAlignment.Center)
            ListView2.Columns.Add("CODIGO", 90, HorizontalAlignment.Center)
            ListView2.Columns.Add("TIPO", 250)
            ListView2.Columns.Add("DESCRIPCION", 300)
            ListView2.Columns.Add("DIRECCION", 300)
            ListView2.Columns.Add("CIUDAD", 150)
            ListView2.Columns.Add("ID / RUC", 100)
        End If

        ' With ascending sorting the ListView orders rows by item text, the account, as they are
        ' added. The shown order is therefore by account string, not by query order; for example
        ' "10" sorts before "9".
        ListView1.Sorting = SortOrder.Ascending
        ListView2.Sorting = SortOrder.Ascending

        Dim rs_part As ADODB.Recordset
        Dim rs_dbsh As ADODB.Recordset
        Dim fechas As Date
        Dim fecha_sys As Date
        Dim fecha_part As Date
        Dim rs_dbs As New ADODB.Recordset
        ' The UTC round trip gives back the local time. Taking its Date part drops the time, so
        ' fecha_part is today at midnight.
        fecha_sys = Now()
        fecha_sys = fecha_sys.ToUniversalTime
        fecha_part = fecha_sys.ToLocalTime.Date

        ' Val reads the leading number of Frmmon's Label12 text. A positive value restricts
        ' customers to that station; zero, including non-numeric text, takes all customers. Str
        ' gives the number a leading space, which the SQL ignores.
        If Val(Frmmon.Label12.Text) > 0 Then
            rs_dbs.Open("select cuenta, estacion from cliente where estacion = " & Str(Val(Frmmon.Label12.Text)) & " order by cuenta", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        ElseIf Val(Frmmon.Label12.Text) = 0 Then
            rs_dbs.Open("select cuenta, estacion from cliente order by cuenta", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        End If

        Do While rs_dbs.EOF <> True
            rs_part = New ADODB.Recordset()
            ' Single quotes in the account are doubled so the value stays inside the SQL string
            ' literal; the history query escapes its values the same way.
            rs_part.Open("select * from particiones where cuenta_mst = '" & Replace(rs_dbs.Fields("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            Do While rs_part.EOF <> True
                ' A fresh client object is built and loaded for each partition row, even when
                ' consecutive partitions share an account; only its direccion, ciudad and
                ' identificacion fill columns 9 to 11.
                Dim reg_cli As cliente_datos.registro_cli = Nothing
                Dim cliente As New cliente_datos(rs_part.Fields("cuenta_mst").Value.ToString)
                cliente.datos_cliente()

                reg_cli = cliente.Registro_Cliente

                rs_dbsh = New ADODB.Recordset
                ' Only the first row this query returns is read. No ORDER BY is given, so the
                ' history row that stands for the partition is whichever one the database returns
                ' first.
                rs_dbsh.Open("select * from hist_cuentas where cuenta_mst = '" & Replace(rs_part.Fields("cuenta_mst").Value.ToString, "'", "''") & "' and num_part = '" & Replace(rs_part.Fields("num_part").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

                If rs_dbsh.EOF <> True Then
                    ' The event date is parsed, cut to its short-date form and converted back to a
                    ' Date, so both sides of the comparison below are at midnight. An event from
                    ' today at any hour matches fecha_part; one from yesterday does not.
                    fechas = FormatDateTime(CDate(rs_dbsh.Fields("fecha").Value.ToString), DateFormat.ShortDate)

                    ' Equal dates mean the partition reported today, so it goes to the normal
                    ' list; any other date goes to the late list.
                    If fecha_part = fechas Then
                        Dim item = ListView1.Items.Add(rs_dbsh.Fields("cuenta_mst").Value.ToString)
                        ' SubItems.Add with a number creates a sub-item whose text is that number,
                        ' and the assignment then replaces the text. The sub-item index comes from
                        ' the order of the Add calls, not from the argument, so these lines must
                        ' stay in column order.
                        item.SubItems.Add(1).Text = rs_dbsh.Fields("nom_cuenta").Value.ToString
                        item.SubItems.Add(2).Text = rs_dbsh.Fields("particion").Value.ToString
                        item.SubItems.Add(3).Text = rs_dbsh.Fields("num_part").Value.ToString
                        item.SubItems.Add(4).Text = rs_dbsh.Fields("fecha").Value.ToString
                        item.SubItems.Add(5).Text = rs_dbsh.Fields("hora").Value.ToString
                        item.SubItems.Add(6).Text = rs_dbsh.Fields("codigo").Value.ToString
                        item.SubItems.Add(7).Text = rs_dbsh.Fields("tipo").Value.ToString
                        item.SubItems.Add(8).Text = rs_dbsh.Fields("descripcion").Value.ToString
                        item.SubItems.Add(9).Text = reg_cli.direccion
                        item.SubItems.Add(10).Text = reg_cli.ciudad
                        item.SubItems.Add(11).Text = reg_cli.identificacion

                    Else

                        ' Uses the same twelve cells as ListView1, so the export can read both
                        ' lists with identical indexes.
                        Dim item = ListView2.Items.Add(rs_dbsh.Fields("cuenta_mst").Value.ToString)
                        item.SubItems.Add(1).Text = rs_dbsh.Fields("nom_cuenta").Value.ToString
                        item.SubItems.Add(2).Text = rs_dbsh.Fields("particion").Value.ToString
                        item.SubItems.Add(3).Text = rs_dbsh.Fields("num_part").Value.ToString
                        item.SubItems.Add(4).Text = rs_dbsh.Fields("fecha").Value.ToString
                        item.SubItems.Add(5).Text = rs_dbsh.Fields("hora").Value.ToString
                        item.SubItems.Add(6).Text = rs_dbsh.Fields("codigo").Value.ToString
                        item.SubItems.Add(7).Text = rs_dbsh.Fields("tipo").Value.ToString
                        item.SubItems.Add(8).Text = rs_dbsh.Fields("descripcion").Value.ToString
                        item.SubItems.Add(9).Text = reg_cli.direccion
                        item.SubItems.Add(10).Text = reg_cli.ciudad
                        item.SubItems.Add(11).Text = reg_cli.identificacion

                    End If

                Else
                    ' With no history row the partition has never reported, so its date, time,
                    ' code, type and description cells get language-specific placeholder texts.
                    Dim fecha As String
                    Dim hora As String
                    Dim codigo As String
                    Dim tipo As String
                    Dim descripcion As String
                    If idioma = "English" Then
                        fecha = "NOT DATE"
                        hora = "NOT TIME"
                        codigo = "NO CODE"
                        tipo = "NOT TYPE "
                        descripcion = "NOT EVENTS RECEIVED"
                    Else
                        fecha = "SIN FECHA"
                        hora = "SIN HORA"
                        codigo = "SIN CODIGO"
                        tipo = "SIN TIPO"
                        descripcion = "NO SE HA RECIVIDO EVENTOS"
                    End If

                    ' Account, customer name, partition and partition number come from the
                    ' particiones row here, because there is no history row to read them from.
                    Dim item = ListView2.Items.Add(rs_part.Fields("cuenta_mst").Value.ToString)
                    item.SubItems.Add(1).Text = rs_part.Fields("nom_cuenta").Value.ToString
                    item.SubItems.Add(2).Text = rs_part.Fields("particion").Value.ToString
                    item.SubItems.Add(3).Text = rs_part.Fields("num_part").Value.ToString
                    item.SubItems.Add(4).Text = fecha
                    item.SubItems.Add(5).Text = hora
                    item.SubItems.Add(6).Text = codigo
                    item.SubItems.Add(7).Text = tipo
                    item.SubItems.Add(8).Text = descripcion
                    item.SubItems.Add(9).Text = reg_cli.direccion
                    item.SubItems.Add(10).Text = reg_cli.ciudad
                    item.SubItems.Add(11).Text = reg_cli.identificacion

                End If

                ' Each history recordset is closed inside the loop, so only one is open at a time.
                rs_dbsh.Close()
                rs_dbsh = Nothing
                reg_cli = Nothing
                rs_part.MoveNext()
            Loop

            rs_part.Close()
            rs_part = Nothing

            ' The outer customer loop advances only after all partitions of this account are
            ' listed and their recordset is closed.
            rs_dbs.MoveNext()
        Loop

        rs_dbs.Close()
        rs_dbs = Nothing


    End Sub


    ''' <summary>
    ''' Same effect as Escape: closes the form.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub


End Class
