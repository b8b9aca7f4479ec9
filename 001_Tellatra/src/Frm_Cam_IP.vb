Imports ADODB

''' <summary>
''' Keeps the IP cameras of the account open in frm_client (frm_client.Label1 is the account,
''' frm_client.TextBox1 its name) in the camaraIP table: address, area, associated zone, user,
''' password and the chrome / vlc_player / grabador flags that frm_lst_IP and the pop-up code read.
''' A double-click on the list loads a camera so that Guardar updates it; otherwise Guardar adds one.
''' </summary>
Public Class Frm_Cam_IP
    Dim lengua As New lenguaje
    ''' <summary>
    ''' 0 means the next Guardar inserts a camera; a value above 0 is the id loaded by a
    ''' double-click, so the next Guardar updates that row. It goes back to 0 after each save.
    ''' </summary>
    Dim id_cam As Integer = 0

    ''' <summary>
    ''' Builds a command on dbs with one text parameter per value, bound in order to the ? marks.
    ''' </summary>
    Private Function crear_comando(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(valor), 1), If(valor, "")))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Fills the zone combo with the zones of the account; the empty entry means no zone, which
    ''' makes the camera a recorder camera when Grabador is ticked.
    ''' </summary>
    Private Sub carga_cb_zonas()
        Try
            ComboBox1.Items.Clear()
            ComboBox1.Items.Add("")
            Dim rs_zonas As New ADODB.Recordset
            rs_zonas.Open(crear_comando("select distinct zona from zonas where cuenta_mst = ? order by zona asc", Label2.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Do While Not rs_zonas.EOF
                ComboBox1.Items.Add(rs_zonas.Fields("zona").Value.ToString)
                rs_zonas.MoveNext()
            Loop
            rs_zonas.Close()
            rs_zonas = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the cameras of the account: area, address, zone and the id the other handlers read
    ''' back from column 3.
    ''' </summary>
    Private Sub actualiza_lv1()
        Try
            ListView1.Items.Clear()
            Dim rs_cam As New ADODB.Recordset
            rs_cam.Open(crear_comando("select id, area, direccion_ip, zona from camaraIP where cuenta_mst = ? order by id asc", Label2.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Do While Not rs_cam.EOF
                With ListView1.Items.Add(rs_cam.Fields("area").Value.ToString)
                    .SubItems.Add(1).Text = rs_cam.Fields("direccion_ip").Value.ToString
                    .SubItems.Add(2).Text = rs_cam.Fields("zona").Value.ToString
                    .SubItems.Add(3).Text = rs_cam.Fields("id").Value.ToString
                End With
                rs_cam.MoveNext()
            Loop
            rs_cam.Close()
            rs_cam = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub limpia_ctr()
        id_cam = 0
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        ComboBox1.SelectedIndex = 0
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
    End Sub

    Private Sub Frm_Cam_IP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lengua.lgj_frm_camara_ip()
        Try
            Label2.Text = frm_client.Label1.Text
            Label4.Text = frm_client.TextBox1.Text
            carga_cb_zonas()
            limpia_ctr()
            actualiza_lv1()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the camera: an insert when id_cam is 0, otherwise an update of that row. The flags are
    ''' stored as "True"/"False", the text the readers compare with.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Camera Address", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Ingrese la Dirección de la Cámara", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            If id_cam = 0 Then
                crear_comando("insert into camaraIP (cuenta_mst,nom_cuenta,direccion_ip,area,zona,usuario,password,chrome,vlc_player,grabador) values (?,?,?,?,?,?,?,?,?,?)",
                              Label2.Text, Label4.Text, TextBox1.Text, TextBox2.Text, ComboBox1.Text, TextBox3.Text, TextBox4.Text,
                              CheckBox1.Checked.ToString, CheckBox2.Checked.ToString, CheckBox3.Checked.ToString).Execute()
            Else
                crear_comando("update camaraIP set direccion_ip = ?, area = ?, zona = ?, usuario = ?, password = ?, chrome = ?, vlc_player = ?, grabador = ? where id = ? and cuenta_mst = ?",
                              TextBox1.Text, TextBox2.Text, ComboBox1.Text, TextBox3.Text, TextBox4.Text,
                              CheckBox1.Checked.ToString, CheckBox2.Checked.ToString, CheckBox3.Checked.ToString, CStr(id_cam), Label2.Text).Execute()
            End If
            If idioma = "English" Then
                hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "ADD / EDIT IP CAMERA", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
            Else
                hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "AGREGA / MODIFICA CAMARA IP", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
            End If
            actualiza_lv1()
            limpia_ctr()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected camera of this account after a Yes/No question.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If ListView1.Items.Count > 0 AndAlso ListView1.SelectedItems.Count > 0 Then
                Dim resp As String
                If idioma = "English" Then
                    resp = MsgBox("Want to Delete the Record?", MsgBoxStyle.YesNo, "Remove")
                Else
                    resp = MsgBox("Desea Eliminar el Registro?", MsgBoxStyle.YesNo, "Eliminar")
                End If
                If resp = MsgBoxResult.Yes Then
                    crear_comando("delete from camaraIP where id = ? and cuenta_mst = ?", ListView1.FocusedItem.SubItems(3).Text, Label2.Text).Execute()
                    If idioma = "English" Then
                        hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "REMOVE IP CAMERA", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    Else
                        hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "ELIMINA CAMARA IP", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    End If
                    actualiza_lv1()
                    limpia_ctr()
                End If
            Else
                If idioma = "English" Then
                    MsgBox("Select the Register to Remove", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Seleccione el Registro a Eliminar", MsgBoxStyle.Exclamation)
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the double-clicked camera into the fields and puts Guardar into update mode.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Try
            If ListView1.Items.Count > 0 AndAlso ListView1.SelectedItems.Count > 0 Then
                Dim rs_cam As New ADODB.Recordset
                rs_cam.Open(crear_comando("select * from camaraIP where id = ? and cuenta_mst = ?", ListView1.FocusedItem.SubItems(3).Text, Label2.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                If Not rs_cam.EOF Then
                    TextBox1.Text = rs_cam.Fields("direccion_ip").Value.ToString
                    TextBox2.Text = rs_cam.Fields("area").Value.ToString
                    ' A zone that is not in the combo list leaves the selection unchanged.
                    ComboBox1.Text = rs_cam.Fields("zona").Value.ToString
                    TextBox3.Text = rs_cam.Fields("usuario").Value.ToString
                    TextBox4.Text = rs_cam.Fields("password").Value.ToString
                    CheckBox1.Checked = (rs_cam.Fields("chrome").Value.ToString = "True")
                    CheckBox2.Checked = (rs_cam.Fields("vlc_player").Value.ToString = "True")
                    CheckBox3.Checked = (rs_cam.Fields("grabador").Value.ToString = "True")
                    id_cam = CInt(rs_cam.Fields("id").Value.ToString)
                End If
                rs_cam.Close()
                rs_cam = Nothing
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = valida_textbox_cam_ip(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox_cam_ip(TextBox2.Text)
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        TextBox3.Text = valida_textbox_cam_ip(TextBox3.Text)
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = valida_textbox_cam_ip(TextBox4.Text)
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
