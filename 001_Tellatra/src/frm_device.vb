''' <summary>
''' Devices of one system (reg_equipos.dispositivos rows whose id_sistema is the system's id) on the
''' global connection dbs_reg_equipos, which frm_equipos opened. Frm_system calls carga_device with
''' the system name, the system id and the account before showing this form. Guardar adds a device,
''' or updates the one loaded by a double-click on the list; Eliminar deletes the selected device.
''' </summary>
Public Class frm_device
    Dim id_sistema As String = ""
    Dim cuenta_device As String = ""
    ''' <summary>
    ''' 0 means the next Guardar inserts a device; above 0 it is the id loaded by a double-click,
    ''' so Guardar updates that row. Back to 0 after each save.
    ''' </summary>
    Dim id_device As Double = 0

    ''' <summary>
    ''' Builds a command on dbs_reg_equipos with one text parameter per value, bound in order to
    ''' the ? marks.
    ''' </summary>
    Private Function comando_sql(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs_reg_equipos
        cmd.CommandText = sql
        For Each valor As String In valores
            cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(valor)), If(valor, "")))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Frm_system passes the focused system's name, its id (as text) and the account. It runs
    ''' before the form is shown; Load then lists the system's devices.
    ''' </summary>
    Friend Sub carga_device(ByVal nombre_sistema As String, ByVal id As String, ByVal cuenta As String)
        id_sistema = id
        cuenta_device = cuenta
        Label2.Text = nombre_sistema
        Label4.Text = cuenta
    End Sub

    Private Sub frm_device_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If idioma = "English" Then
                Me.Text = "Devices"
                SalirToolStripMenuItem.Text = "Exit"
                Label1.Text = "System"
                Label3.Text = "Account"
                Button1.Text = "Save"
                Button2.Text = "Delete"
            End If
            limpia_ctr()
            actualiza_lv1()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub limpia_ctr()
        id_device = 0
        For Each tb As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8,
                                                 TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, TextBox16}
            tb.Text = ""
        Next
        DateTimePicker1.Value = Now
    End Sub

    ''' <summary>
    ''' Lists the system's devices with the same columns as frm_equipos; the last column holds the
    ''' device id that the double-click and Eliminar read back.
    ''' </summary>
    Private Sub actualiza_lv1()
        Try
            ListView1.Items.Clear()
            Dim rst As New ADODB.Recordset
            rst.Open(comando_sql("select * from dispositivos where id_sistema = ? order by nombre asc", id_sistema), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                Dim list As ListViewItem = ListView1.Items.Add(rst.Fields("nombre").Value.ToString)
                list.SubItems.Add(1).Text = rst.Fields("marca").Value.ToString
                list.SubItems.Add(2).Text = rst.Fields("serie").Value.ToString
                list.SubItems.Add(3).Text = rst.Fields("modelo").Value.ToString
                list.SubItems.Add(4).Text = rst.Fields("version").Value.ToString
                list.SubItems.Add(5).Text = rst.Fields("direccion_ip").Value.ToString
                list.SubItems.Add(6).Text = rst.Fields("mask").Value.ToString
                list.SubItems.Add(7).Text = rst.Fields("gateway").Value.ToString
                list.SubItems.Add(8).Text = rst.Fields("direccion_mac").Value.ToString
                list.SubItems.Add(9).Text = rst.Fields("dns").Value.ToString
                list.SubItems.Add(10).Text = rst.Fields("fecha_install").Value.ToString
                list.SubItems.Add(11).Text = rst.Fields("cod_activo").Value.ToString
                list.SubItems.Add(12).Text = rst.Fields("usuario").Value.ToString
                list.SubItems.Add(13).Text = rst.Fields("password").Value.ToString
                list.SubItems.Add(14).Text = rst.Fields("ubicacion").Value.ToString
                list.SubItems.Add(15).Text = rst.Fields("detalles").Value.ToString
                list.SubItems.Add(16).Text = rst.Fields("estado").Value.ToString
                list.SubItems.Add(17).Text = rst.Fields("id").Value.ToString
                rst.MoveNext()
            End While
            rst.Close()
            rst = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the device: an insert under this system when id_device is 0, otherwise an update of
    ''' that row. The installation date is stored as dd/MM/yyyy text.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter Device Name", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Ingrese el Nombre del Dispositivo", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            Dim fecha_install As String = Format(DateTimePicker1.Value, "dd/MM/yyyy")
            If id_device > 0 Then
                comando_sql("update dispositivos set nombre = ?, marca = ?, serie = ?, modelo = ?, version = ?, direccion_ip = ?, mask = ?, gateway = ?, direccion_mac = ?, dns = ?, fecha_install = ?, cod_activo = ?, usuario = ?, password = ?, ubicacion = ?, detalles = ?, estado = ? where id = ? and id_sistema = ?",
                            TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text, TextBox5.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text,
                            TextBox9.Text, TextBox10.Text, fecha_install, TextBox11.Text, TextBox12.Text, TextBox13.Text, TextBox14.Text, TextBox15.Text,
                            TextBox16.Text, CStr(id_device), id_sistema).Execute()
            Else
                comando_sql("insert into dispositivos (id_sistema, nombre, marca, serie, modelo, version, direccion_ip, mask, gateway, direccion_mac, dns, fecha_install, cod_activo, usuario, password, ubicacion, detalles, estado, estacion) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
                            id_sistema, TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text, TextBox5.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text,
                            TextBox9.Text, TextBox10.Text, fecha_install, TextBox11.Text, TextBox12.Text, TextBox13.Text, TextBox14.Text, TextBox15.Text,
                            TextBox16.Text, var_estacion).Execute()
            End If
            actualiza_lv1()
            limpia_ctr()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected device after a Yes/No question.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If ListView1.Items.Count > 0 AndAlso ListView1.SelectedItems.Count > 0 Then
                Dim resp As String
                If idioma = "English" Then
                    resp = MsgBox("Delete Device??", MsgBoxStyle.YesNo)
                Else
                    resp = MsgBox("Desea Borrar el Dispositivo??", MsgBoxStyle.YesNo)
                End If
                If resp = MsgBoxResult.Yes Then
                    comando_sql("delete from dispositivos where id = ? and id_sistema = ?", ListView1.FocusedItem.SubItems(17).Text, id_sistema).Execute()
                    actualiza_lv1()
                    limpia_ctr()
                End If
            Else
                If idioma = "English" Then
                    MsgBox("Select a Item", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Elija un Registro", MsgBoxStyle.Exclamation)
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the double-clicked device into the fields and puts Guardar into update mode.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Try
            If ListView1.Items.Count > 0 AndAlso ListView1.SelectedItems.Count > 0 Then
                Dim rst As New ADODB.Recordset
                rst.Open(comando_sql("select * from dispositivos where id = ? and id_sistema = ?", ListView1.FocusedItem.SubItems(17).Text, id_sistema), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If Not rst.EOF Then
                    TextBox1.Text = rst.Fields("nombre").Value.ToString
                    TextBox2.Text = rst.Fields("marca").Value.ToString
                    TextBox3.Text = rst.Fields("serie").Value.ToString
                    TextBox4.Text = rst.Fields("modelo").Value.ToString
                    TextBox5.Text = rst.Fields("version").Value.ToString
                    TextBox6.Text = rst.Fields("direccion_ip").Value.ToString
                    TextBox7.Text = rst.Fields("mask").Value.ToString
                    TextBox8.Text = rst.Fields("gateway").Value.ToString
                    TextBox9.Text = rst.Fields("direccion_mac").Value.ToString
                    TextBox10.Text = rst.Fields("dns").Value.ToString
                    ' A stored date that is not a date leaves the picker as it is.
                    If IsDate(rst.Fields("fecha_install").Value.ToString) Then
                        DateTimePicker1.Value = CDate(rst.Fields("fecha_install").Value.ToString)
                    End If
                    TextBox11.Text = rst.Fields("cod_activo").Value.ToString
                    TextBox12.Text = rst.Fields("usuario").Value.ToString
                    TextBox13.Text = rst.Fields("password").Value.ToString
                    TextBox14.Text = rst.Fields("ubicacion").Value.ToString
                    TextBox15.Text = rst.Fields("detalles").Value.ToString
                    TextBox16.Text = rst.Fields("estado").Value.ToString
                    id_device = CDbl(rst.Fields("id").Value.ToString)
                End If
                rst.Close()
                rst = Nothing
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
