' Builds the List-tab listings for a chosen set of accounts: telegram numbers from whats_msj_conf,
' account, label, mail and panel listings, and general client data with partitions, users, zones
' and schedules. The accounts are the members of the group named in ComboBox1, the account that
' ends ComboBox2, or every client when both are empty. cuentas_listado picks the accounts,
' llena_tabla copies query rows into a Reportes table, and the result goes to Frm_reportes, or
' with CheckBox5 into disconnected recordsets (rst_campos, rst_tabla) written to the file named
' through archivo_excel. All listings share rst_clientes, which each pass requeries so it is
' walked from its first row; list_telegram also filters it and clears the filter again, and it
' repeats the same walk inline with its own queries.
Imports ADODB
Imports Microsoft
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Partial Public Class frm_opclient
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Client recordset shared by every listing; each walk starts with Requery so the cursor is
    ''' back on the first row, and any Filter set on it must be reset to "" afterwards or the next
    ''' listing would see only the filtered account.
    ''' </summary>
    Dim rst_clientes As Recordset

    ''' <summary>
    ''' For each chosen account, one output row per whats_msj_conf row (num_sms as num_telegram,
    ''' plus referencia) with the account and client name; without CheckBox5 into rpt_list_telegram
    ''' for the viewer, with it into an in-memory recordset exported through reporte_excel.
    ''' </summary>
    Private Sub list_telegram()
        Try
            If CheckBox5.Checked = False Then
                Dim objReport As New Reportes
                Dim tbl As DataTable = objReport.Tables("rpt_list_telegram")
                Dim lRow As DataRow
                ' Select Case True runs the first case whose condition is True; the three
                ' conditions exclude each other, and when both combos are filled none matches, so
                ' no rows are added and the viewer still opens.
                Select Case True
                    ' Group case: the group name is quoted by doubling its apostrophes, and the
                    ' join yields one row per member account of that group.
                    Case (ComboBox2.Text = "") And (ComboBox1.Text <> "")
                        Dim rst_grupos As New Recordset
                        rst_grupos.Open("select grupos1.cuenta_mst,grupos1.id_grupo,grupos.id, grupos.nombre  from grupos1, grupos  where grupos.nombre = '" & Replace(ComboBox1.Text, "'", "''") & "' and grupos.id = grupos1.id_grupo", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                        Do Until rst_grupos.EOF()
                            ' Requery rewinds rst_clientes, then the filter leaves only the rows
                            ' whose cuenta equals this member, e.g. member 1234 leaves only client
                            ' 1234.
                            rst_clientes.Requery()
                            rst_clientes.Filter = "cuenta = '" & rst_grupos("cuenta_mst").Value.ToString & "'"
                            Do Until rst_clientes.EOF()

                                Dim rst_telegram As New Recordset
                                ' One query per client row; a client with three rows in
                                ' whats_msj_conf gives three output rows sharing cuenta_mst and
                                ' nom_cuenta, and a client with none gives no row.
                                rst_telegram.Open("select * from whats_msj_conf where cuenta = '" & Replace(rst_clientes("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                Do Until rst_telegram.EOF()
                                    lRow = tbl.NewRow()
                                    lRow("cuenta_mst") = rst_clientes("cuenta").Value.ToString
                                    lRow("nom_cuenta") = valida_text_rep(rst_clientes("nombre").Value.ToString)
                                    lRow("num_telegram") = rst_telegram("num_sms").Value.ToString
                                    ' An empty referencia is stored as "" directly instead of
                                    ' going through valida_text_rep.
                                    If rst_telegram("referencia").Value.ToString <> "" Then
                                        lRow("referencia") = valida_text_rep(rst_telegram("referencia").Value.ToString)
                                    Else
                                        lRow("referencia") = ""
                                    End If
                                    tbl.Rows.Add(lRow)

                                    rst_telegram.MoveNext()
                                Loop
                                rst_telegram.Close()
                                rst_clientes.MoveNext()
                            Loop
                            ' Clears the filter before the next member so its Requery and Filter
                            ' start again from all clients.
                            rst_clientes.Filter = ""
                            rst_grupos.MoveNext()
                        Loop
                        rst_grupos.Close()
                    ' All-accounts case: rst_clientes is walked without a filter, so every client
                    ' is looked up in whats_msj_conf.
                    Case (ComboBox2.Text = "") And (ComboBox1.Text = "")
                        ComboBox1.Text = ""
                        rst_clientes.Requery()
                        Do Until rst_clientes.EOF()
                            Dim rst_telegram As New Recordset
                            rst_telegram.Open("select * from whats_msj_conf where cuenta = '" & Replace(rst_clientes("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            Do Until rst_telegram.EOF()
                                lRow = tbl.NewRow()
                                lRow("cuenta_mst") = rst_clientes("cuenta").Value.ToString
                                lRow("nom_cuenta") = valida_text_rep(rst_clientes("nombre").Value.ToString)
                                lRow("num_telegram") = rst_telegram("num_sms").Value.ToString
                                If rst_telegram("referencia").Value.ToString <> "" Then
                                    lRow("referencia") = valida_text_rep(rst_telegram("referencia").Value.ToString)
                                Else
                                    lRow("referencia") = ""
                                End If
                                tbl.Rows.Add(lRow)

                                rst_telegram.MoveNext()
                            Loop
                            rst_telegram.Close()
                            rst_clientes.MoveNext()
                        Loop
                        ' No filter was set in this case; resetting it keeps rst_clientes
                        ' unfiltered for later listings.
                        rst_clientes.Filter = ""
                    Case (ComboBox1.Text = "") And (ComboBox2.Text <> "")
                        ComboBox1.Text = ""
                        rst_clientes.Requery()
                        ' The account is taken as the last four characters of ComboBox2, e.g.
                        ' "Shop - 0456" gives 0456; only clients whose cuenta equals those four
                        ' characters pass the filter.
                        rst_clientes.Filter = "cuenta = '" & Strings.Right(ComboBox2.Text, 4) & "'"
                        Do Until rst_clientes.EOF()
                            Dim rst_telegram As New Recordset
                            rst_telegram.Open("select * from whats_msj_conf where cuenta = '" & Replace(rst_clientes("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            Do Until rst_telegram.EOF()
                                lRow = tbl.NewRow()

                                lRow("cuenta_mst") = rst_clientes("cuenta").Value.ToString
                                lRow("nom_cuenta") = valida_text_rep(rst_clientes("nombre").Value.ToString)
                                lRow("num_telegram") = rst_telegram("num_sms").Value.ToString
                                If rst_telegram("referencia").Value.ToString <> "" Then
                                    lRow("referencia") = valida_text_rep(rst_telegram("referencia").Value.ToString)
                                Else
                                    lRow("referencia") = ""
                                End If
                                tbl.Rows.Add(lRow)

                                rst_telegram.MoveNext()
                            Loop
                            rst_telegram.Close()
                            rst_clientes.MoveNext()
                        Loop
                        rst_clientes.Filter = ""
                End Select
                ' The viewer opens whatever tbl holds, including an empty table.
                Frm_reportes.cargar_listado_telegram(objReport)
                Frm_reportes.TopLevel = True
                Frm_reportes.ShowDialog()
            Else
                ' Excel path: the same rows go into a recordset with no source, whose four text
                ' fields match the rpt_list_telegram columns.
                Dim rst_telegram As New Recordset
                With rst_telegram.Fields
                    .Append("cuenta_mst", ADODB.DataTypeEnum.adVarWChar, 25, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("nom_cuenta", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("num_telegram", ADODB.DataTypeEnum.adVarWChar, 25, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("referencia", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                End With
                ' Open without a source makes the recordset disconnected and empty, ready for
                ' AddNew and Update.
                rst_telegram.Open()
                Select Case True
                    Case (ComboBox2.Text = "") And (ComboBox1.Text <> "")
                        Dim rst_grupos As New Recordset
                        rst_grupos.Open("select grupos1.cuenta_mst,grupos1.id_grupo,grupos.id, grupos.nombre  from grupos1, grupos  where grupos.nombre = '" & Replace(ComboBox1.Text, "'", "''") & "' and grupos.id = grupos1.id_grupo", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                        Do Until rst_grupos.EOF()
                            rst_clientes.Requery()
                            rst_clientes.Filter = "cuenta = '" & rst_grupos("cuenta_mst").Value.ToString & "'"
                            Do Until rst_clientes.EOF()

                                Dim rst_telegram2 As New Recordset
                                rst_telegram2.Open("select * from whats_msj_conf where cuenta = '" & Replace(rst_clientes("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                Do Until rst_telegram2.EOF()
                                    With rst_telegram
                                        ' Each AddNew/Update pair appends one record, one per
                                        ' whats_msj_conf row, as in the viewer path.
                                        .AddNew()
                                        .Fields("cuenta_mst").Value = rst_clientes("cuenta").Value.ToString
                                        .Fields("nom_cuenta").Value = valida_text_rep(rst_clientes("nombre").Value.ToString)
                                        .Fields("num_telegram").Value = rst_telegram2("num_sms").Value.ToString
                                        If rst_telegram2("referencia").Value.ToString <> "" Then
                                            .Fields("referencia").Value = valida_text_rep(rst_telegram2("referencia").Value.ToString)
                                        Else
                                            .Fields("referencia").Value = ""
                                        End If
                                        .Update()
                                    End With
                                    rst_telegram2.MoveNext()
                                Loop
                                rst_telegram2.Close()
                                rst_clientes.MoveNext()
                            Loop
                            rst_clientes.Filter = ""
                            rst_grupos.MoveNext()
                        Loop
                        rst_grupos.Close()
                    Case (ComboBox2.Text = "") And (ComboBox1.Text = "")
                        ComboBox1.Text = ""
                        rst_clientes.Requery()
                        Do Until rst_clientes.EOF()
                            Dim rst_telegram2 As New Recordset
                            rst_telegram2.Open("select * from whats_msj_conf where cuenta = '" & Replace(rst_clientes("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            Do Until rst_telegram2.EOF()
                                With rst_telegram
                                    .AddNew()
                                    .Fields("cuenta_mst").Value = rst_clientes("cuenta").Value.ToString
                                    .Fields("nom_cuenta").Value = valida_text_rep(rst_clientes("nombre").Value.ToString)
                                    .Fields("num_telegram").Value = rst_telegram2("num_sms").Value.ToString
                                    If rst_telegram2("referencia").Value.ToString <> "" Then
                                        .Fields("referencia").Value = valida_text_rep(rst_telegram2("referencia").Value.ToString)
                                    Else
                                        .Fields("referencia").Value = ""
                                    End If
                                    .Update()
                                End With
                                rst_telegram2.MoveNext()
                            Loop
                            rst_telegram2.Close()
                            rst_clientes.MoveNext()
                        Loop
                        rst_clientes.Filter = ""
                    Case (ComboBox1.Text = "") And (ComboBox2.Text <> "")
                        ComboBox1.Text = ""
                        rst_clientes.Requery()
                        rst_clientes.Filter = "cuenta = '" & Strings.Right(ComboBox2.Text, 4) & "'"
                        Do Until rst_clientes.EOF()
                            Dim rst_telegram2 As New Recordset
                            rst_telegram2.Open("select * from whats_msj_conf where cuenta = '" & Replace(rst_clientes("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            Do Until rst_telegram2.EOF()
                                With rst_telegram
                                    .AddNew()
                                    .Fields("cuenta_mst").Value = rst_clientes("cuenta").Value.ToString
                                    .Fields("nom_cuenta").Value = valida_text_rep(rst_clientes("nombre").Value.ToString)
                                    .Fields("num_telegram").Value = rst_telegram2("num_sms").Value.ToString
                                    If rst_telegram2("referencia").Value.ToString <> "" Then
                                        .Fields("referencia").Value = valida_text_rep(rst_telegram2("referencia").Value.ToString)
                                    Else
                                        .Fields("referencia").Value = ""
                                    End If
                                    .Update()
                                End With
                                rst_telegram2.MoveNext()
                            Loop
                            rst_telegram2.Close()
                            rst_clientes.MoveNext()
                        Loop
                        rst_clientes.Filter = ""
                End Select
                ' After the last Update the cursor sits on the last added record, so it is rewound
                ' for reporte_excel; the BOF-and-EOF test skips MoveFirst on an empty recordset,
                ' where it would fail.
                If Not (rst_telegram.BOF AndAlso rst_telegram.EOF) Then rst_telegram.MoveFirst()
                ' EOF after rewinding means no record was added, so the file dialog is not shown.
                If rst_telegram.EOF = False Then
                    If idioma = "English" Then
                        SaveFileDialog1.Filter = "Exel File xls|*.xls"
                        SaveFileDialog1.Title = "Save as"
                    Else
                        SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                        SaveFileDialog1.Title = "Guardar Como"
                    End If
                    ' The export runs only when the dialog returns OK with a non-empty name;
                    ' cancelling shows the message in the language of idioma.
                    If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                        reporte_excel(rst_telegram, SaveFileDialog1.FileName)
                    Else
                        If idioma = "English" Then
                            MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                        Else
                            MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                        End If
                    End If
                    If rst_telegram IsNot Nothing Then
                        If (rst_telegram.State > ADODB.ObjectStateEnum.adStateClosed) Then rst_telegram.Close()
                        rst_telegram = Nothing
                    End If
                Else
                    MsgBox("No se Encontraron Registros", MsgBoxStyle.Critical, "Alerta")
                End If
            End If
        Catch ex As Exception
            ' Any error is shown and the routine ends; the filter is cleared so a failure in
            ' mid-walk does not leave rst_clientes narrowed to one account, and the State check
            ' avoids touching it when it is closed.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Err.Clear()
            If rst_clientes IsNot Nothing AndAlso rst_clientes.State > ADODB.ObjectStateEnum.adStateClosed Then rst_clientes.Filter = ""
        End Try
    End Sub

    ''' <summary>
    ''' Accounts the List tab points at, walked as list_mensajes walks them: the members of the group
    ''' in ComboBox1, the account of ComboBox2 ("name - account"), or every client of rst_clientes
    ''' when both are empty; none when both are filled.
    ''' </summary>
    Private Function cuentas_listado() As List(Of String)
        ' Accounts come out in rst_clientes order, not group order; one entry is added per client
        ' row that matches.
        Dim cuentas As New List(Of String)
        Dim miembros As New List(Of String)
        ' Group members are read once into miembros with the name passed to comando_sql as a
        ' parameter, e.g. members 0001 and 0003 with clients 0001, 0002, 0003 give 0001 and 0003.
        If ComboBox1.Text <> "" Then
            Dim rst_grupos As New Recordset
            rst_grupos.Open(comando_sql("select grupos1.cuenta_mst from grupos1, grupos where grupos.nombre = ? and grupos.id = grupos1.id_grupo", ComboBox1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Do Until rst_grupos.EOF()
                miembros.Add(rst_grupos("cuenta_mst").Value.ToString)
                rst_grupos.MoveNext()
            Loop
            rst_grupos.Close()
        End If
        ' Requery rewinds rst_clientes; no Filter is set here, so every client row is tested
        ' against the case.
        rst_clientes.Requery()
        Do Until rst_clientes.EOF()
            Dim cuenta As String = rst_clientes("cuenta").Value.ToString
            ' Same three cases as list_telegram; with both combos filled no case matches and the
            ' list stays empty.
            Select Case True
                Case (ComboBox2.Text = "") And (ComboBox1.Text <> "")
                    If miembros.Contains(cuenta) Then cuentas.Add(cuenta)
                Case (ComboBox2.Text = "") And (ComboBox1.Text = "")
                    cuentas.Add(cuenta)
                Case (ComboBox1.Text = "") And (ComboBox2.Text <> "")
                    ' As in list_telegram, only the last four characters of ComboBox2 are compared
                    ' with cuenta.
                    If cuenta = Strings.Right(ComboBox2.Text, 4) Then cuentas.Add(cuenta)
            End Select
            rst_clientes.MoveNext()
        Loop
        Return cuentas
    End Function

    ''' <summary>
    ''' Adds to dt the rows of a query on dbs; each field goes, as text, into the column of the same
    ''' name, and fields with no such column are left out.
    ''' </summary>
    Private Sub llena_tabla(ByVal dt As DataTable, ByVal sql As String, ByVal ParamArray valores() As String)
        Dim rst As New Recordset
        ' The sql text with its ? placeholders and valores goes through comando_sql, so callers
        ' never quote values themselves.
        rst.Open(comando_sql(sql, valores), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Do Until rst.EOF()
            Dim fila As DataRow = dt.NewRow()
            ' Matching is by field name, which is why the callers' queries alias columns (as
            ' cuenta_mst, as nom_cuenta) to the Reportes column names; every stored value passes
            ' through valida_text_rep.
            For Each campo As Field In rst.Fields
                If dt.Columns.Contains(campo.Name) Then fila(campo.Name) = valida_text_rep(campo.Value.ToString)
            Next
            ' One DataRow per record; columns with no matching field stay empty, and a query with
            ' no records adds nothing.
            dt.Rows.Add(fila)
            rst.MoveNext()
        Loop
        rst.Close()
    End Sub

    ''' <summary>
    ''' An in-memory recordset of text fields, as list_telegram builds for its Excel file.
    ''' </summary>
    Private Function rst_campos(ByVal ParamArray campos() As String) As Recordset
        Dim rst As New Recordset
        For Each campo As String In campos
            ' Every field is a nullable 4000-character text field, so any column fits as text
            ' whatever its type in the database.
            rst.Fields.Append(campo, ADODB.DataTypeEnum.adVarWChar, 4000, ADODB.FieldAttributeEnum.adFldIsNullable)
        Next
        ' Open with no source gives a disconnected, empty recordset that accepts AddNew and
        ' Update.
        rst.Open()
        Return rst
    End Function

    ''' <summary>
    ''' The rows of dt in an in-memory recordset with its columns, for reporte_excel and
    ''' reporte_excel_dat.
    ''' </summary>
    Private Function rst_tabla(ByVal dt As DataTable) As Recordset
        ' Fields are created in column order with the column names, so the exported columns follow
        ' the DataTable layout.
        Dim rst As Recordset = rst_campos(dt.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray())
        For Each fila As DataRow In dt.Rows
            rst.AddNew()
            For Each columna As DataColumn In dt.Columns
                ' Each cell is written as text through ToString, so a DBNull cell becomes "".
                rst.Fields(columna.ColumnName).Value = fila(columna).ToString
            Next
            rst.Update()
        Next
        Return rst
    End Function

    ''' <summary>
    ''' Asks for the Excel file as list_telegram does; "" (after its message) when none was chosen.
    ''' </summary>
    Private Function archivo_excel() As String
        If idioma = "English" Then
            SaveFileDialog1.Filter = "Exel File xls|*.xls"
            SaveFileDialog1.Title = "Save as"
        Else
            SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
            SaveFileDialog1.Title = "Guardar Como"
        End If
        ' Cancelling blanks FileName, so a name left over from an earlier dialog is never
        ' returned.
        If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then SaveFileDialog1.FileName = ""
        ' Covers both a cancelled dialog and an OK with no name; the caller skips the export on
        ' "".
        If SaveFileDialog1.FileName = "" Then
            If idioma = "English" Then
                MsgBox("No File Selected", MsgBoxStyle.Exclamation)
            Else
                MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
            End If
        End If
        Return SaveFileDialog1.FileName
    End Function

    ''' <summary>
    ''' List tab, the listings of one table of Reportes for the chosen accounts: RadioButton2 the
    ''' accounts with their partitions (listado_cliente), RadioButton3 address labels
    ''' (etiqueta_cliente), RadioButton6 the mail list of correos_conf (listado_correo) and
    ''' RadioButton9 the alarm panels (listado_panel); to the viewer, or with CheckBox5 to an Excel file
    ''' through reporte_excel.
    ''' </summary>
    Private Sub list_cuentas()
        Try
            Dim reporte As New Reportes
            Dim tabla As DataTable
            Dim sql As String
            ' The buttons are tested in order 2, 3, 6, and anything else falls to the panel
            ' listing, so the panel table is used whenever none of the first three is checked.
            If RadioButton2.Checked Then
                tabla = reporte.Tables("rpt_list_cliente")
                ' The selected names match the rpt_list_cliente columns, so llena_tabla keeps all
                ' of them.
                sql = "select cuenta_mst, nom_cuenta, num_part, particion from particiones where cuenta_mst = ? order by num_part"
            ElseIf RadioButton3.Checked Then
                tabla = reporte.Tables("rpt_etiq_cliente")
                ' The join limits the rows to partitions of this client, and cliente.nombre is
                ' aliased to nom_cuenta to land in the report column.
                sql = "select particiones.cuenta_mst, cliente.nombre as nom_cuenta, cliente.direccion, cliente.ciudad, particiones.num_part, particiones.particion, cliente.num_id from cliente, particiones where cliente.cuenta = particiones.cuenta_mst and cliente.cuenta = ? order by particiones.num_part"
            ElseIf RadioButton6.Checked Then
                tabla = reporte.Tables("rpt_list_correo")
                sql = "select correos_conf.cuenta as cuenta_mst, cliente.nombre as nom_cuenta, correos_conf.mail as correo, correos_conf.referencia from correos_conf, cliente where correos_conf.cuenta = cliente.cuenta and cliente.cuenta = ?"
            Else
                tabla = reporte.Tables("rpt_panel")
                ' panel.* brings every panel column; llena_tabla keeps only those that rpt_panel
                ' also has.
                sql = "select panel.*, cliente.nombre as nom_cuenta from panel, cliente where panel.cuenta_mst = cliente.cuenta and cliente.cuenta = ?"
            End If
            ' One query per account, so rows appear grouped by account in cuentas_listado order.
            For Each cuenta As String In cuentas_listado()
                llena_tabla(tabla, sql, cuenta)
            Next
            ' An empty table stops here, so neither the file dialog nor the viewer opens with no
            ' rows.
            If tabla.Rows.Count = 0 Then
                MsgBox("No se Encontraron Registros", MsgBoxStyle.Critical, "Alerta")
            ElseIf CheckBox5.Checked Then
                Dim archivo As String = archivo_excel()
                If archivo <> "" Then reporte_excel(rst_tabla(tabla), archivo)
            Else
                ' Same button order as above, so the loader always matches the table that was
                ' filled.
                If RadioButton2.Checked Then
                    Frm_reportes.cargar_listado_cliente(reporte)
                ElseIf RadioButton3.Checked Then
                    Frm_reportes.cargar_etiqueta_cliente(reporte)
                ElseIf RadioButton6.Checked Then
                    Frm_reportes.cargar_listado_correo(reporte)
                Else
                    Frm_reportes.cargar_listado_panel(reporte)
                End If
                Frm_reportes.TopLevel = True
                Frm_reportes.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' List tab, general data of the chosen accounts (RadioButton1): CheckBox1 the client and its
    ''' partitions, CheckBox2 its users, CheckBox3 its zones, CheckBox4 its schedules. The viewer gets the
    ''' Reportes tables through the Frm_reportes loader of that combination; with CheckBox5 the
    ''' Excel file gets the four sheets of reporte_excel_dat, filled per partition by
    ''' agrega_usuario_xls, agrega_zone_rep_xls and agrega_horario_xls.
    ''' </summary>
    Private Sub list_datos()
        Try
            Dim reporte As New Reportes
            ' Three in-memory sheets collected across all accounts for the Excel path; they are
            ' passed to the agrega_*_xls helpers with account, partition number, client name and
            ' partition name.
            Dim rst_usr As Recordset = rst_campos("cuenta_mst", "nom_cuenta", "num_part", "particion", "usr", "nom_usr", "direccion_usr", "telefono1_usr", "titulo1_usr", "telefono2_usr", "titulo2_usr", "cargo")
            Dim rst_zon As Recordset = rst_campos("cuenta_mst", "nom_cuenta", "num_part", "particion", "zona", "descripcion_zn")
            Dim rst_hor As Recordset = rst_campos("cuenta_mst", "nom_cuenta", "num_part", "particion", "lunes", "martes", "miercoles", "jueves", "viernes", "sabado", "domingo", "activo")
            ' rpt_horario has one column per day and time (lunes_ap1 ...), horario lun_ap1 ...
            Dim horario As String = "select cuenta_mst, num_part, activo1, activo2"
            ' Each entry holds the horario prefix and the report name split on the space; "lun
            ' lunes" with "_ap1" appends ", lun_ap1 as lunes_ap1", giving 28 aliased columns after
            ' the four leading ones.
            For Each dia As String In {"lun lunes", "mar martes", "mie miercoles", "jue jueves", "vie viernes", "sab sabado", "dom domingo"}
                For Each hora As String In {"_ap1", "_ci1", "_ap2", "_ci2"}
                    horario &= ", " & Split(dia)(0) & hora & " as " & Split(dia)(1) & hora
                Next
            Next
            ' All selected tables are filled for one account before the next, so each table keeps
            ' account order.
            For Each cuenta As String In cuentas_listado()
                If CheckBox1.Checked Then
                    ' Client and partition rows are added only with CheckBox1; without it
                    ' rpt_cliente stays empty, including in the Excel file.
                    llena_tabla(reporte.Tables("rpt_cliente"), "select cuenta as cuenta_mst, nombre as nom_cuenta, direccion, ciudad, nota, ini_monitoreo, num_id from cliente where cuenta = ?", cuenta)
                    llena_tabla(reporte.Tables("rpt_part"), "select cuenta_mst, num_part, particion, telefono1, telefono2, telefono3 from particiones where cuenta_mst = ? order by num_part", cuenta)
                End If
                If CheckBox2.Checked Then llena_tabla(reporte.Tables("rpt_user"), "select cuenta_mst, num_part, usr, nombre as nom_usr, direccion as direccion_usr, telefono1 as telefono1_usr, titulo1 as titulo1_usr, telefono2 as telefono2_usr, titulo2 as titulo2_usr, cargo from usuarios where cuenta_mst = ? order by num_part, usr", cuenta)
                If CheckBox3.Checked Then llena_tabla(reporte.Tables("rpt_zone"), "select cuenta_mst, num_part, zona, descripcion from zonas where cuenta_mst = ? order by num_part, zona", cuenta)
                If CheckBox4.Checked Then llena_tabla(reporte.Tables("rpt_horario"), horario & " from horario where cuenta_mst = ? order by num_part", cuenta)
                ' The Reportes tables are filled in Excel mode too, but only rpt_cliente is
                ' exported; users, zones and schedules reach the file through the recordsets
                ' filled here.
                If CheckBox5.Checked Then
                    Dim rst_part As New Recordset
                    rst_part.Open(comando_sql("select num_part, particion, nom_cuenta from particiones where cuenta_mst = ? order by num_part", cuenta), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    ' The helpers run once per partition of the account, in num_part order; an
                    ' account with no partitions adds nothing to the sheets.
                    Do Until rst_part.EOF()
                        If CheckBox2.Checked Then agrega_usuario_xls(cuenta, rst_part("num_part").Value.ToString, rst_usr, rst_part("nom_cuenta").Value.ToString, rst_part("particion").Value.ToString)
                        If CheckBox3.Checked Then agrega_zone_rep_xls(cuenta, rst_part("num_part").Value.ToString, rst_zon, rst_part("nom_cuenta").Value.ToString, rst_part("particion").Value.ToString)
                        If CheckBox4.Checked Then agrega_horario_xls(cuenta, rst_part("num_part").Value.ToString, rst_hor, rst_part("nom_cuenta").Value.ToString, rst_part("particion").Value.ToString)
                        rst_part.MoveNext()
                    Loop
                    rst_part.Close()
                End If
            Next
            ' Reportes starts empty, so this is true only when no selected query returned rows;
            ' rows in the Excel recordsets are not counted.
            If reporte.Tables.Cast(Of DataTable)().All(Function(t) t.Rows.Count = 0) Then
                MsgBox("No se Encontraron Registros", MsgBoxStyle.Critical, "Alerta")
            ElseIf CheckBox5.Checked Then
                Dim archivo As String = archivo_excel()
                ' rpt_cliente is converted through rst_tabla, the other three sheets go as
                ' collected, and the export runs only when a file was chosen.
                If archivo <> "" Then reporte_excel_dat(rst_tabla(reporte.Tables("rpt_cliente")), rst_usr, rst_hor, rst_zon, archivo)
            Else
                ' 1 users, 2 zones, 4 schedules, added up; CheckBox1 picks the layouts with the client data.
                Dim partes As Integer = If(CheckBox2.Checked, 1, 0) + If(CheckBox3.Checked, 2, 0) + If(CheckBox4.Checked, 4, 0)
                If CheckBox1.Checked Then
                    ' E.g. CheckBox2 and CheckBox4 give 1 + 4 = 5, which loads the
                    ' users-and-schedules layout.
                    Select Case partes
                        Case 0 : Frm_reportes.cargar_datos_sin_adicionales(reporte)
                        Case 1 : Frm_reportes.cargar_datos_usuarios(reporte)
                        Case 2 : Frm_reportes.cargar_datos_zonas(reporte)
                        Case 3 : Frm_reportes.cargar_datos_usuarios_zonas(reporte)
                        Case 4 : Frm_reportes.cargar_datos_horarios(reporte)
                        Case 5 : Frm_reportes.cargar_datos_usuarios_horarios(reporte)
                        Case 6 : Frm_reportes.cargar_datos_zonas_horarios(reporte)
                        Case 7 : Frm_reportes.cargar_datos_total(reporte)
                    End Select
                Else
                    ' There is no case 0 here: with no box checked every table is empty and the
                    ' message branch above is taken instead.
                    Select Case partes
                        Case 1 : Frm_reportes.cargar_usuarios(reporte)
                        Case 2 : Frm_reportes.cargar_zonas(reporte)
                        Case 3 : Frm_reportes.cargar_usuario_zonas(reporte)
                        Case 4 : Frm_reportes.cargar_horario(reporte)
                        Case 5 : Frm_reportes.cargar_usuario_horario(reporte)
                        Case 6 : Frm_reportes.cargar_zonas_horario(reporte)
                        Case 7 : Frm_reportes.cargar_usuarios_zonas_horarios(reporte)
                    End Select
                End If
                Frm_reportes.TopLevel = True
                Frm_reportes.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Err.Clear()
        End Try
    End Sub

End Class
