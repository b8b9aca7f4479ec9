''' <summary>
''' Server settings kept in the serv_com row of the local settings file (server_rst, opened on
''' serv_cn by frmpass.base_dat): MySQL server name, user, password and port, the language
''' (lenguaje, read by frmpass into idioma) and the telephone switch (justphone "True"/"False").
''' Load shows the row; Save (Button1) writes it through server_rst itself, adding the row when
''' there is none, so frmpass finds it on server_rst after ShowDialog returns.
''' </summary>
Public Class Frm_server
    Dim lengua As New lenguaje

    Private Sub Frm_server_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_server()
        If idioma = "English" Then
            Button1.Text = "Save"
        End If
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Español")
        ComboBox1.Items.Add("English")
        ComboBox1.SelectedIndex = 0
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        CheckBox1.Checked = False
        Try
            If server_rst.State = 0 Then
                server_rst.Open("select * from serv_com", serv_cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            If Not server_rst.EOF Then
                TextBox1.Text = server_rst.Fields("campo_srv").Value.ToString
                TextBox2.Text = server_rst.Fields("campo_usr").Value.ToString
                TextBox3.Text = server_rst.Fields("campo_psw").Value.ToString
                TextBox4.Text = server_rst.Fields("campo_port").Value.ToString
                If server_rst.Fields("lenguaje").Value.ToString = "English" Then
                    ComboBox1.SelectedIndex = 1
                End If
                CheckBox1.Checked = (server_rst.Fields("justphone").Value.ToString = "True")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Server, user, password and port are required. The row is written with AddNew/Update on
    ''' server_rst, the recordset frmpass reads the settings from.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter Server Name, User, Password and Port", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Ingrese Nombre del Servidor, Usuario, Contraseña y Puerto", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            If server_rst.State = 0 Then
                server_rst.Open("select * from serv_com", serv_cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            If server_rst.EOF Then
                server_rst.AddNew()
            End If
            server_rst.Fields("campo_srv").Value = TextBox1.Text
            server_rst.Fields("campo_usr").Value = TextBox2.Text
            server_rst.Fields("campo_psw").Value = TextBox3.Text
            server_rst.Fields("campo_port").Value = TextBox4.Text
            server_rst.Fields("lenguaje").Value = ComboBox1.Text
            server_rst.Fields("justphone").Value = CheckBox1.Checked.ToString
            server_rst.Update()
            If idioma = "English" Then
                MsgBox("Saved Data", MsgBoxStyle.Information)
            Else
                MsgBox("Datos Guardados", MsgBoxStyle.Information)
            End If
            Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub
End Class
