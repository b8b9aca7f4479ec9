' Builds a list of the configured SMS messages for each client account and either shows it as a
' report or exports it to an Excel file. Accounts are chosen by group name in ComboBox1, by the
' last four characters of ComboBox2, or all accounts when both are empty. With CheckBox5 cleared,
' rows go into the "rpt_list_mensajes" table of a Reportes dataset, which is handed to
' Frm_reportes and shown modally. With it checked, the same rows go into an in-memory ADODB
' recordset that reporte_excel writes to a file the user picks. Both paths share the form-level
' rst_clientes recordset and the dbs connection: each requeries and filters rst_clientes and
' resets its Filter afterwards, and cerrar_rst closes the local recordsets on failure.
Partial Public Class frm_opclient
    Inherits System.Windows.Forms.Form

    Private Sub list_mensajes()
        ' All three recordsets start as Nothing so the Catch block can pass them to cerrar_rst
        ' whether or not they were ever opened.
        Dim rst_grupos As ADODB.Recordset = Nothing
        Dim rst_msj As ADODB.Recordset = Nothing
        Dim rst_docs As ADODB.Recordset = Nothing

        Try
            Dim fila As DataRow
            Dim tbl_documentos As DataTable
            ' CheckBox5 only picks the output. The three selection cases below are repeated almost
            ' line for line in each branch, so a change to the selection logic must be made in
            ' both places.
            If CheckBox5.Checked = False Then

                Dim dataset_documentos As New Reportes
                ' Each row added below must fill the columns this table defines: cuenta_mst,
                ' nom_cuenta, num_sms and referencia.
                tbl_documentos = dataset_documentos.Tables.Item("rpt_list_mensajes")

                ' Select Case True runs the first Case whose expression is True. When both
                ' ComboBox1 and ComboBox2 hold text, no Case matches, and the report opens with an
                ' empty table.
                Select Case True
                    'carga listado de documentos general
                    Case ComboBox2.Text = "" And ComboBox1.Text <> ""

                        rst_grupos = New ADODB.Recordset
                        ' Joins grupos to grupos1 on the group id to get the member account codes
                        ' of the named group. Single quotes are doubled so a name like O'Neil
                        ' becomes O''Neil and stays inside the SQL literal.
                        rst_grupos.Open("select grupos1.cuenta_mst,grupos1.id_grupo,grupos.id, grupos.nombre " & _
                                        " from grupos1, grupos " & _
                                        " where grupos.nombre = '" & Replace(ComboBox1.Text, "'", "''") & "' and grupos.id = grupos1.id_grupo", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        While Not rst_grupos.EOF
                            ' Requery refreshes rst_clientes and puts its cursor back at the start
                            ' before each group member. The Filter then narrows it to the client
                            ' whose cuenta equals that member's cuenta_mst.
                            rst_clientes.Requery()
                            rst_clientes.Filter = "cuenta = '" & Replace(rst_grupos.Fields("cuenta_mst").Value.ToString, "'", "''") & "'"
                            While Not rst_clientes.EOF
                                rst_msj = New ADODB.Recordset
                                ' Opens one query per matching client, loading every sms_msj_conf
                                ' row for that account. Each such row becomes one output row.
                                rst_msj.Open("select * from sms_msj_conf where cuenta = '" & Replace(rst_clientes.Fields("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                                While Not rst_msj.EOF
                                    fila = tbl_documentos.NewRow
                                    fila.Item("cuenta_mst") = rst_clientes.Fields("cuenta").Value.ToString
                                    ' valida_text_rep is applied to the client name and to a
                                    ' non-empty referencia. An empty referencia is stored as ""
                                    ' without passing through it.
                                    fila.Item("nom_cuenta") = valida_text_rep(rst_clientes.Fields("nombre").Value.ToString)
                                    fila.Item("num_sms") = rst_msj.Fields("num_sms").Value.ToString
                                    If rst_msj.Fields("referencia").Value.ToString <> "" Then
                                        fila.Item("referencia") = valida_text_rep(rst_msj.Fields("referencia").Value.ToString)
                                    Else
                                        fila.Item("referencia") = ""
                                    End If

                                    tbl_documentos.Rows.Add(fila)
                                    rst_msj.MoveNext()
                                End While
                                ' rst_msj is closed before the next client creates a new one, so
                                ' only one message recordset is open at a time.
                                rst_msj.Close()
                                rst_clientes.MoveNext()
                            End While
                            ' Clearing the filter after each member lets the next Requery and
                            ' Filter start from the full client list. It also leaves rst_clientes
                            ' unfiltered for other code on the form.
                            rst_clientes.Filter = ""
                            rst_grupos.MoveNext()
                        End While
                        rst_grupos.Close()

                    Case ComboBox2.Text = "" And ComboBox1.Text = ""
                        ComboBox1.Text = ""
                        ' No filter is set here, so every client reached by rst_clientes is
                        ' listed.
                        rst_clientes.Requery()

                        While Not rst_clientes.EOF
                            rst_msj = New ADODB.Recordset
                            rst_msj.Open("select * from sms_msj_conf where cuenta = '" & Replace(rst_clientes.Fields("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                            While Not rst_msj.EOF
                                fila = tbl_documentos.NewRow
                                fila.Item("cuenta_mst") = rst_clientes.Fields("cuenta").Value.ToString
                                fila.Item("nom_cuenta") = valida_text_rep(rst_clientes.Fields("nombre").Value.ToString)
                                fila.Item("num_sms") = rst_msj.Fields("num_sms").Value.ToString
                                If rst_msj.Fields("referencia").Value.ToString <> "" Then
                                    fila.Item("referencia") = valida_text_rep(rst_msj.Fields("referencia").Value.ToString)
                                Else
                                    fila.Item("referencia") = ""
                                End If

                                tbl_documentos.Rows.Add(fila)
                                rst_msj.MoveNext()
                            End While
                            rst_msj.Close()
                            rst_clientes.MoveNext()
                        End While
                        rst_clientes.Filter = ""

                    Case ComboBox1.Text = "" And ComboBox2.Text <> ""
                        ComboBox1.Text = ""
                        rst_clientes.Requery()
                        ' The account code is the last four characters of ComboBox2's text, so
                        ' "Store 0123" selects cuenta "0123". Text shorter than four characters is
                        ' used whole.
                        rst_clientes.Filter = "cuenta = '" & Replace(Microsoft.VisualBasic.Right(ComboBox2.Text, 4), "'", "''") & "'"
                        While Not rst_clientes.EOF
                            rst_msj = New ADODB.Recordset
                            rst_msj.Open("select * from sms_msj_conf where cuenta = '" & Replace(rst_clientes.Fields("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                            While Not rst_msj.EOF
                                fila = tbl_documentos.NewRow
                                fila.Item("cuenta_mst") = rst_clientes.Fields("cuenta").Value.ToString
                                fila.Item("nom_cuenta") = valida_text_rep(rst_clientes.Fields("nombre").Value.ToString)
                                fila.Item("num_sms") = rst_msj.Fields("num_sms").Value.ToString
                                If rst_msj.Fields("referencia").Value.ToString <> "" Then
                                    fila.Item("referencia") = valida_text_rep(rst_msj.Fields("referencia").Value.ToString)
                                Else
                                    fila.Item("referencia") = ""
                                End If
                                tbl_documentos.Rows.Add(fila)
                                rst_msj.MoveNext()
                            End While
                            rst_msj.Close()
                            rst_clientes.MoveNext()
                        End While
                        rst_clientes.Filter = ""

                End Select
                ' The filled dataset is passed to Frm_reportes, which is then shown modally. This
                ' method does not return until that form is closed.
                Frm_reportes.cargar_listado_sms_msj(dataset_documentos)
                Frm_reportes.TopLevel = True
                Frm_reportes.ShowDialog()
            ElseIf CheckBox5.Checked = True Then
                ' rst_docs has no connection. Appending fields before the parameterless Open
                ' creates a disconnected in-memory recordset with four variable-length Unicode
                ' (adVarWChar) nullable columns. cuenta_mst is sized 25 and the others 255.
                rst_docs = New ADODB.Recordset

                With rst_docs.Fields
                    .Append("cuenta_mst", 202, 25, 32)
                    .Append("nom_cuenta", 202, 255, 32)
                    .Append("num_sms", 202, 255, 32)
                    .Append("referencia", 202, 255, 32)
                End With
                rst_docs.Open()

                Select Case True
                    'carga listado de documentos general
                    Case ComboBox2.Text = "" And ComboBox1.Text <> ""
                        rst_grupos = New ADODB.Recordset
                        rst_grupos.Open("select grupos1.cuenta_mst,grupos1.id_grupo,grupos.id, grupos.nombre " & _
                                        " from grupos1, grupos " & _
                                        " where grupos.nombre = '" & Replace(ComboBox1.Text, "'", "''") & "' and grupos.id = grupos1.id_grupo", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        While Not rst_grupos.EOF
                            rst_clientes.Requery()
                            rst_clientes.Filter = "cuenta = '" & Replace(rst_grupos.Fields("cuenta_mst").Value.ToString, "'", "''") & "'"
                            While Not rst_clientes.EOF
                                rst_msj = New ADODB.Recordset
                                rst_msj.Open("select * from sms_msj_conf where cuenta = '" & Replace(rst_clientes.Fields("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                                While Not rst_msj.EOF
                                    With rst_docs
                                        ' AddNew followed by Update commits each row to the
                                        ' in-memory recordset. The same four-column mapping is
                                        ' used as in the report branch.
                                        .AddNew()
                                        .Fields("cuenta_mst").Value = rst_clientes.Fields("cuenta").Value.ToString
                                        .Fields("nom_cuenta").Value = valida_text_rep(rst_clientes.Fields("nombre").Value.ToString)
                                        .Fields("num_sms").Value = rst_msj.Fields("num_sms").Value.ToString
                                        If rst_msj.Fields("referencia").Value.ToString <> "" Then
                                            .Fields("referencia").Value = valida_text_rep(rst_msj.Fields("referencia").Value.ToString)
                                        Else
                                            .Fields("referencia").Value = ""
                                        End If

                                        .Update()
                                    End With
                                    rst_msj.MoveNext()
                                End While
                                rst_msj.Close()
                                rst_clientes.MoveNext()
                            End While
                            rst_clientes.Filter = ""
                            rst_grupos.MoveNext()
                        End While
                        rst_grupos.Close()

                    Case ComboBox2.Text = "" And ComboBox1.Text = ""
                        ComboBox1.Text = ""
                        rst_clientes.Requery()

                        While Not rst_clientes.EOF
                            rst_msj = New ADODB.Recordset
                            rst_msj.Open("select * from sms_msj_conf where cuenta = '" & Replace(rst_clientes.Fields("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                            While Not rst_msj.EOF
                                With rst_docs
                                    .AddNew()
                                    .Fields("cuenta_mst").Value = rst_clientes.Fields("cuenta").Value.ToString
                                    .Fields("nom_cuenta").Value = valida_text_rep(rst_clientes.Fields("nombre").Value.ToString)
                                    .Fields("num_sms").Value = rst_msj.Fields("num_sms").Value.ToString
                                    If rst_msj.Fields("referencia").Value.ToString <> "" Then
                                        .Fields("referencia").Value = valida_text_rep(rst_msj.Fields("referencia").Value.ToString)
                                    Else
                                        .Fields("referencia").Value = ""
                                    End If

                                    .Update()
                                End With
                                rst_msj.MoveNext()
                            End While
                            rst_msj.Close()
                            rst_clientes.MoveNext()
                        End While
                        rst_clientes.Filter = ""

                    Case ComboBox1.Text = "" And ComboBox2.Text <> ""
                        ComboBox1.Text = ""
                        rst_clientes.Requery()
                        rst_clientes.Filter = "cuenta = '" & Replace(Microsoft.VisualBasic.Right(ComboBox2.Text, 4), "'", "''") & "'"
                        While Not rst_clientes.EOF
                            rst_msj = New ADODB.Recordset
                            rst_msj.Open("select * from sms_msj_conf where cuenta = '" & Replace(rst_clientes.Fields("cuenta").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                            While Not rst_msj.EOF
                                With rst_docs
                                    .AddNew()
                                    .Fields("cuenta_mst").Value = rst_clientes.Fields("cuenta").Value.ToString
                                    .Fields("nom_cuenta").Value = valida_text_rep(rst_clientes.Fields("nombre").Value.ToString)
                                    .Fields("num_sms").Value = rst_msj.Fields("num_sms").Value.ToString
                                    If rst_msj.Fields("referencia").Value.ToString <> "" Then
                                        .Fields("referencia").Value = valida_text_rep(rst_msj.Fields("referencia").Value.ToString)
                                    Else
                                        .Fields("referencia").Value = ""
                                    End If

                                    .Update()
                                End With
                                rst_msj.MoveNext()
                            End While
                            rst_msj.Close()
                            rst_clientes.MoveNext()
                        End While
                        rst_clientes.Filter = ""


                End Select

                ' After the last Update the cursor sits on the last added row, so it is rewound
                ' for reporte_excel. An empty recordset has both BOF and EOF true and is left as
                ' is.
                If Not (rst_docs.BOF AndAlso rst_docs.EOF) Then rst_docs.MoveFirst()
                ' If no rows were collected, no file dialog appears and nothing is reported to the
                ' user.
                If Not rst_docs.EOF Then
                    If idioma = "English" Then
                        ' The dialog's filter and title follow the idioma setting: English text
                        ' when it equals "English", Spanish otherwise.
                        SaveFileDialog1.Filter = "Exel File xls|*.xls"
                        SaveFileDialog1.Title = "Save as"
                    Else
                        SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                        SaveFileDialog1.Title = "Guardar Como"
                    End If

                    ' On Cancel the file name is blanked, so a name left from an earlier use of
                    ' SaveFileDialog1 cannot trigger an export. A cancelled dialog is then handled
                    ' like an empty name.
                    If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then SaveFileDialog1.FileName = ""
                    If SaveFileDialog1.FileName <> "" Then
                        ' reporte_excel receives the recordset positioned at its first row and the
                        ' chosen path.
                        reporte_excel(rst_docs, SaveFileDialog1.FileName)
                    Else
                        If idioma = "English" Then
                            MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                        Else
                            MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                        End If
                    End If
                    ' The export recordset is closed and released whether the user saved or
                    ' cancelled.
                    If rst_docs IsNot Nothing Then
                        If rst_docs.State > ADODB.ObjectStateEnum.adStateClosed Then
                            rst_docs.Close()
                        End If
                        rst_docs = Nothing
                    End If
                End If
            Else
                MsgBox("No se Encontraron Registros", MsgBoxStyle.Critical, "Alerta")
            End If
        Catch ex As Exception
            ' On any error the message is shown and the VB Err object is cleared. Then every local
            ' recordset still open is closed through cerrar_rst.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Err.Clear()
            cerrar_rst(rst_msj)
            cerrar_rst(rst_grupos)
            cerrar_rst(rst_docs)
            ' rst_clientes belongs to the form and stays open, but its Filter is cleared so a
            ' failure in the middle of a loop does not leave it restricted to one account.
            If rst_clientes IsNot Nothing AndAlso rst_clientes.State > ADODB.ObjectStateEnum.adStateClosed Then rst_clientes.Filter = ""
        End Try
    End Sub

    ''' <summary>
    ''' Accepts Nothing or an already closed recordset and does nothing in those cases. A pending
    ''' AddNew or edit is cancelled first, because ADO raises an error when Close is called during
    ''' an edit. The reference is passed ByVal, so the caller's variable is not set to Nothing.
    ''' </summary>
    Private Sub cerrar_rst(ByVal rst As ADODB.Recordset)
        If rst IsNot Nothing AndAlso rst.State > ADODB.ObjectStateEnum.adStateClosed Then
            If rst.EditMode <> ADODB.EditModeEnum.adEditNone Then rst.CancelUpdate()
            rst.Close()
        End If
    End Sub
End Class
