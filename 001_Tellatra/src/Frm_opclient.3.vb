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

    Dim rst_clientes As Recordset

    Private Sub list_telegram()
        Try
            If CheckBox5.Checked = False Then
                Dim objReport As New Reportes
                Dim tbl As DataTable = objReport.Tables("rpt_list_telegram")
                Dim lRow As DataRow
                Select Case True
                    Case (ComboBox2.Text = "") And (ComboBox1.Text <> "")
                        Dim rst_grupos As New Recordset
                        rst_grupos.Open("select grupos1.cuenta_mst,grupos1.id_grupo,grupos.id, grupos.nombre  from grupos1, grupos  where grupos.nombre = '" & Replace(ComboBox1.Text, "'", "''") & "' and grupos.id = grupos1.id_grupo", dbs, 2, 1)
                        Do Until rst_grupos.EOF()
                            rst_clientes.Requery()
                            rst_clientes.Filter = "cuenta = '" & rst_grupos("cuenta_mst").Value.ToString & "'"
                            Do Until rst_clientes.EOF()

                                Dim rst_telegram As New Recordset
                                rst_telegram.Open("select * from whats_msj_conf where cuenta = '" & Replace(rst_clientes("cuenta").Value.ToString, "'", "''") & "'", dbs, 2, 1)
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
                            rst_grupos.MoveNext()
                        Loop
                        rst_grupos.Close()
                    Case (ComboBox2.Text = "") And (ComboBox1.Text = "")
                        ComboBox1.Text = ""
                        rst_clientes.Requery()
                        Do Until rst_clientes.EOF()
                            Dim rst_telegram As New Recordset
                            rst_telegram.Open("select * from whats_msj_conf where cuenta = '" & Replace(rst_clientes("cuenta").Value.ToString, "'", "''") & "'", dbs, 2, 1)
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
                    Case (ComboBox1.Text = "") And (ComboBox2.Text <> "")
                        ComboBox1.Text = ""
                        rst_clientes.Requery()
                        rst_clientes.Filter = "cuenta = '" & Strings.Right(ComboBox2.Text, 4) & "'"
                        Do Until rst_clientes.EOF()
                            Dim rst_telegram As New Recordset
                            rst_telegram.Open("select * from whats_msj_conf where cuenta = '" & Replace(rst_clientes("cuenta").Value.ToString, "'", "''") & "'", dbs, 2, 1)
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
                Frm_reportes.cargar_listado_telegram(objReport)
                Frm_reportes.TopLevel = True
                Frm_reportes.ShowDialog()
            Else
                Dim rst_telegram As New Recordset
                With rst_telegram.Fields
                    .Append("cuenta_mst", ADODB.DataTypeEnum.adVarWChar, 25, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("nom_cuenta", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("num_telegram", ADODB.DataTypeEnum.adVarWChar, 25, ADODB.FieldAttributeEnum.adFldIsNullable)
                    .Append("referencia", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                End With
                rst_telegram.Open()
                Select Case True
                    Case (ComboBox2.Text = "") And (ComboBox1.Text <> "")
                        Dim rst_grupos As New Recordset
                        rst_grupos.Open("select grupos1.cuenta_mst,grupos1.id_grupo,grupos.id, grupos.nombre  from grupos1, grupos  where grupos.nombre = '" & Replace(ComboBox1.Text, "'", "''") & "' and grupos.id = grupos1.id_grupo", dbs, 2, 1)
                        Do Until rst_grupos.EOF()
                            rst_clientes.Requery()
                            rst_clientes.Filter = "cuenta = '" & rst_grupos("cuenta_mst").Value.ToString & "'"
                            Do Until rst_clientes.EOF()

                                Dim rst_telegram2 As New Recordset
                                rst_telegram2.Open("select * from whats_msj_conf where cuenta = '" & Replace(rst_clientes("cuenta").Value.ToString, "'", "''") & "'", dbs, 2, 1)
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
                            rst_grupos.MoveNext()
                        Loop
                        rst_grupos.Close()
                    Case (ComboBox2.Text = "") And (ComboBox1.Text = "")
                        ComboBox1.Text = ""
                        rst_clientes.Requery()
                        Do Until rst_clientes.EOF()
                            Dim rst_telegram2 As New Recordset
                            rst_telegram2.Open("select * from whats_msj_conf where cuenta = '" & Replace(rst_clientes("cuenta").Value.ToString, "'", "''") & "'", dbs, 2, 1)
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
                            rst_telegram2.Open("select * from whats_msj_conf where cuenta = '" & Replace(rst_clientes("cuenta").Value.ToString, "'", "''") & "'", dbs, 2, 1)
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
                rst_telegram.Requery()
                If rst_telegram.EOF = False Then
                    If idioma = "English" Then
                        SaveFileDialog1.Filter = "Exel File xls|*.xls"
                        SaveFileDialog1.Title = "Save as"
                    Else
                        SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                        SaveFileDialog1.Title = "Guardar Como"
                    End If
                    SaveFileDialog1.ShowDialog()
                    If SaveFileDialog1.FileName <> "" Then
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
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Err.Clear()
        End Try
    End Sub

End Class
