' Login form that checks an operator number and password against the operator table, then sets up
' and shows the main monitoring form Frmmon. On load it stops if a second instance is running,
' calls Procesos.VerificaRegistro, grants the current user write access on the application's
' AppData folder, and reads local server settings through base_dat when server_rst is closed.
' Button1 opens the shared dbs connection only on first use before querying. State is shared
' through globals such as dbs, serv_cn, server_rst, idioma and telefono, and through flags set on
' Frmmon. Button2 closes every connection and ends the process.
Imports System.IO
Imports ADODB
Imports System.Management
Imports System.Security.AccessControl
Public Class frmpass
    Dim lengua As New lenguaje
    ''' <summary>
    ''' A new recordset is assigned to this on each login attempt and closed before the handler
    ''' returns.
    ''' </summary>
    Dim rst_pass As Object = New ADODB.Recordset
    Dim indice
    Dim passw
    Dim nombrew
    Dim dbs_tmp As String
    Dim A, b, c, d, e, F, g
    Dim usr As Integer
    ''' <summary>
    ''' Validates the input, looks up the operator row, and on success copies its permission columns
    ''' onto Frmmon's menus before handing control to Frmmon.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try


            ' Both fields are required; an empty one stops the attempt before any database access.
            If TextBox1.Text = "" Or TextBox2.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Username and Password")
                Else
                    MsgBox("Ingrese el Usuario y la CLave")
                End If
                Exit Sub
            End If
            ' The shared connection is created only once, and base_datver runs only when carga_db
            ' reports success.
            If dbs Is Nothing Then
                dbs = New ADODB.Connection
                If carga_db(dbs, "tellatra") = True Then
                    Call base_datver()
                End If
            End If

            rst_pass = New ADODB.Recordset
            ' The operator number goes inside a quoted literal, and doubling single quotes keeps
            ' it there: typed 12'3 becomes '12''3'.
            rst_pass.Open("select * from operador where indice = '" & Replace(TextBox1.Text, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If rst_pass.EOF Then
                If idioma = "English" Then
                    MsgBox("The User Number is Incorrect")
                Else
                    MsgBox("El número de usuario es incorrecto")
                End If
            Else
                ' A row whose nombre is empty is treated the same as a missing user.
                If rst_pass.Fields("nombre").Value.ToString = "" Then
                    If idioma = "English" Then
                        MsgBox("User does not Exist")
                    Else
                        MsgBox("El usuario no existe")
                    End If
                    rst_pass.Filter = ""
                    rst_pass.Close()
                    Exit Sub
                End If

                ' Buscar la clave
                If IsDBNull(rst_pass.Fields("pasword").Value) = False Then
                    ' The comparison is exact; TextBox2_KeyPress upper-cases typed letters, so the
                    ' stored value must be in the same case to match typed input.
                    If rst_pass.Fields("pasword").Value.ToString = TextBox2.Text Then

                        ' Permission columns A, b, c, d and h enable their menu only when they
                        ' hold the text "True"; any other value disables it. Column A also sets
                        ' del_mn to 0 and unlocks Configuración and Salir, otherwise del_mn is 1.
                        If rst_pass.Fields("A").Value = "True" Then
                            del_mn = 0
                            Frmmon.MenuStrip1.Items("ConfiguraciónToolStripMenuItem").Enabled = True
                            Frmmon.SalirToolStripMenuItem.Enabled = True
                        Else
                            del_mn = 1
                            Frmmon.MenuStrip1.Items("ConfiguraciónToolStripMenuItem").Enabled = False
                            Frmmon.SalirToolStripMenuItem.Enabled = False
                        End If

                        If rst_pass.Fields("b").Value = "True" Then
                            Frmmon.MenuStrip1.Items("BitácoraToolStripMenuItem").Enabled = True
                        Else
                            Frmmon.MenuStrip1.Items("BitácoraToolStripMenuItem").Enabled = False
                        End If

                        If rst_pass.Fields("c").Value = "True" Then
                            Frmmon.MenuStrip1.Items("ReportesToolStripMenuItem").Enabled = True
                        Else
                            Frmmon.MenuStrip1.Items("ReportesToolStripMenuItem").Enabled = False
                        End If
                        If rst_pass.Fields("d").Value = "True" Then
                            Frmmon.MenuStrip1.Items("AdministradorDeClientesToolStripMenuItem").Enabled = True
                        Else
                            Frmmon.MenuStrip1.Items("AdministradorDeClientesToolStripMenuItem").Enabled = False
                        End If
                        If rst_pass.Fields("h").Value = "True" Then
                            Frmmon.DesactivarCuentasToolStripMenuItem.Enabled = True
                        Else
                            Frmmon.DesactivarCuentasToolStripMenuItem.Enabled = False
                        End If
                        ' Column j may be null; enable_monitoreo is only ever set to True here and
                        ' is not reset on a later login.
                        If IsDBNull(rst_pass.Fields("j").Value) = False Then
                            If rst_pass.Fields("j").Value.ToString Then
                                enable_monitoreo = True
                            End If
                        End If
                        ' Both boxes are cleared so the login form is empty if it is shown again.
                        TextBox2.Text = ""
                        TextBox1.Text = ""
                        Frmmon.Label3.Text = rst_pass.Fields("nombre").Value.ToString()
                        operador_trn = rst_pass.Fields("nombre").Value.ToString()
                        Frmmon.Label4.Text = rst_pass.Fields("indice").Value.ToString()
                        If IsDBNull(rst_pass.Fields("estacion").Value) = False Then
                            est_num_opr = rst_pass.Fields("estacion").Value
                        End If
                        ' Frmmon is shown before in_opr runs; dropping TopLevel before hiding is
                        ' undone by frmpass_VisibleChanged when this form reappears.
                        Frmmon.Show()
                        Frmmon.in_opr()
                        Me.TopLevel = False
                        Me.Hide()
                        rst_pass.Close()

                    ElseIf TextBox2.Text = "CAMBIO" Then
                        Me.TopMost = False
                        frm_chpass.ShowDialog()
                        TextBox2.Text = ""
                        rst_pass.Close()

                    Else
                        If idioma = "English" Then
                            MsgBox("The Password is Incorrect")
                        Else
                            MsgBox("La Clave es Incorrecta")
                        End If
                    End If
                ElseIf TextBox2.Text = "CAMBIO" Then
                    Me.TopMost = False
                    frm_chpass.TopLevel = True
                    frm_chpass.ShowDialog()
                    TextBox2.Text = ""
                    rst_pass.Close()
                Else
                    If idioma = "English" Then
                        MsgBox("The Password is Incorrect")
                    Else
                        MsgBox("La Clave es Incorrecta")
                    End If
                End If
            End If


            ' Closes the recordset on paths that left it open, such as a wrong password; a state
            ' above zero means open.
            If rst_pass.state > 0 Then
                rst_pass.Close()
            End If

        Catch ex As Exception
            ' Any error is shown to the user and then discarded, leaving the form ready for
            ' another attempt.
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Loads local server settings into globals, creating or extending the settings table first,
    ''' and opens Frm_server when a required value is missing.
    ''' </summary>
    Private Sub base_dat()
        Dim dbstart As String
        Try
            ' The file is opened as a Jet 4.0 database despite its extension.
            dbstart = Environ("appdata") & "\tellatra\server.dll"
            serv_cn = New ADODB.Connection
            serv_cn.Open("Provider = Microsoft.Jet.OLEDB.4.0; data source=" & dbstart & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>")

            ' The table is created with all six columns when it does not exist yet.
            If Existe_acc(serv_cn, "serv_com") = False Then
                serv_cn.Execute("create table serv_com(campo_srv  VARCHAR(255)  NULL,campo_usr  VARCHAR(255)  NULL,campo_port  VARCHAR(255)  NULL,lenguaje  VARCHAR(255)  NULL,justphone  VARCHAR(10)  NULL,campo_psw  VARCHAR(255)  NULL)")
            Else
                Err.Clear()
            End If

            ' Each ALTER sits in its own Try so an older table gains the missing column; when the
            ' column already exists the error is discarded and the next step still runs.
            Try
                serv_cn.Execute("ALTER TABLE serv_com add lenguaje VARCHAR(100) NULL")
            Catch ex As Exception
                Err.Clear()
            End Try

            Try
                serv_cn.Execute("ALTER TABLE serv_com add justphone VARCHAR(10) NULL")
            Catch ex As Exception
                Err.Clear()
            End Try

            ' Only the first row is read.
            server_rst = New ADODB.Recordset
            server_rst.Open("select * from serv_com", serv_cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Only the first failed check in this chain shows its message and opens Frm_server;
            ' for example, an empty campo_srv skips the user, password and port checks.
            If server_rst.EOF = True Then
                MsgBox("No ha Habilitado el Servidor SQL")
                Frm_server.ShowDialog()
            ElseIf IsDBNull(server_rst.Fields("campo_srv").Value) OrElse server_rst.Fields("campo_srv").Value = "" Then
                MsgBox("No ha Habilitado el Servidor SQL")
                Frm_server.ShowDialog()
            ElseIf IsDBNull(server_rst.Fields("campo_usr").Value) OrElse server_rst.Fields("campo_usr").Value = "" Then
                MsgBox("No ha Habilitado el Servidor SQL, campo Usuario y Contraseña")
                Frm_server.ShowDialog()
            ElseIf IsDBNull(server_rst.Fields("campo_psw").Value) OrElse server_rst.Fields("campo_psw").Value = "" Then
                MsgBox("No ha Habilitado el Servidor SQL, campo Usuario y Contraseña")
                Frm_server.ShowDialog()
            ElseIf IsDBNull(server_rst.Fields("campo_port").Value) OrElse server_rst.Fields("campo_port").Value = "" Then
                MsgBox("No ha Habilitado el Servidor SQL, campo Usuario y Contraseña")
                Frm_server.ShowDialog()
            End If

            ' Checked again because the recordset may still be empty after the configuration
            ' dialog closes.
            If server_rst.EOF = False Then
                host_est = server_rst.Fields("campo_srv").Value.ToString
                If IsDBNull(server_rst.Fields("lenguaje").Value) = False Then
                    If server_rst.Fields("lenguaje").Value.ToString <> "" Then
                        ' idioma keeps its earlier value when the column is null or empty.
                        idioma = server_rst.Fields("lenguaje").Value.ToString
                    End If
                End If
                If IsDBNull(server_rst.Fields("justphone").Value) = False Then
                    If server_rst.Fields("justphone").Value.ToString <> "" Then
                        ' telefono is only ever set to True here; any other text leaves it
                        ' unchanged.
                        If server_rst.Fields("justphone").Value.ToString = "True" Then
                            telefono = True
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Enables or disables the item whose Name equals sOption; values other than "True" and "False"
    ''' leave it unchanged, and nested submenus are not searched.
    ''' </summary>
    Private Sub recorrerSubmenu(Osubmenuitems As ToolStripItemCollection, sOption As String, valor As String)
        Dim item As ToolStripMenuItem
        For Each item In Osubmenuitems
            If item.Name = sOption Then
                If valor = "True" Then
                    item.Enabled = True
                ElseIf valor = "False" Then
                    item.Enabled = False

                End If
            End If
        Next
    End Sub
    Private Sub frmpass_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Stamps the local date and time as text each time the form is activated, for example
        ' 05/03/2024 and 14:05:09.
        fecha_mon = Format(Now.ToUniversalTime.ToLocalTime, "dd/MM/yyyy")
        hora_mon = Format((Now.ToUniversalTime.ToLocalTime), "HH:mm:ss")
        ' A bt_cancel of 1 disables the Cancel button.
        If bt_cancel = 1 Then Button2.Enabled = False
    End Sub

    ''' <summary>
    ''' Startup checks, folder permissions and settings loading run in separate Try blocks, so an
    ''' error in one still lets the later ones run.
    ''' </summary>
    Private Sub frmpass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Sets the default thread cultures to Spanish (Spain), which affects number and date
            ' formatting.
            Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("es-ES")
            Globalization.CultureInfo.DefaultThreadCurrentUICulture = New Globalization.CultureInfo("es-ES")
            ' More than one process with this process's name means another instance is running;
            ' End terminates at once.
            If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
                If idioma = "English" Then
                    MsgBox("The application is already in use", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("La Aplicación ya está en uso", MsgBoxStyle.Critical, "Error")
                End If
                Beep()
                End
            End If
            TextBox1.Text = ""
            TextBox2.Text = ""

            ' A failed registration check asks the application to exit.
            If Not Procesos.VerificaRegistro() Then
                Application.Exit()
            End If

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try

        Try
            Dim dirPath As String
            Dim sInfo As DirectoryInfo
            Dim dirAcl As DirectorySecurity
            Dim my_rights As FileSystemAccessRule
            dirPath = Environ("appdata") & "\tellatra"
            sInfo = New DirectoryInfo(dirPath)
            ' Get a DirectorySecurity object that represents the current security settings.
            dirAcl = sInfo.GetAccessControl()
            '-- Comprueba configuracion cultural

            Dim credentials As String = System.Globalization.CultureInfo.CurrentCulture.ToString
            If credentials.StartsWith("en") Then
                my_rights = New FileSystemAccessRule(Environment.UserDomainName & "\" & Environment.UserName, FileSystemRights.WriteData, AccessControlType.Allow)

            ElseIf credentials.StartsWith("es") Then
                my_rights = New FileSystemAccessRule(Environment.UserDomainName & "\" & Environment.UserName, FileSystemRights.WriteData, AccessControlType.Allow)
            End If
            dirAcl.AddAccessRule(my_rights)
            sInfo.SetAccessControl(dirAcl)
        Catch dex As Exception
            Err.Clear()
        End Try

        Try
            ' base_dat runs only while the shared server_rst is closed, so the settings are not
            ' reloaded once they are open.
            If server_rst.State = ADODB.ObjectStateEnum.adStateClosed Then
                base_dat()
            End If
            ' The language texts are applied after base_dat, which may have changed idioma.
            lengua.lgj_frm_pass()


            If bt_cancel = 1 Then
                Button2.Enabled = False
            End If

            TextBox1.Text = ""
            TextBox2.Text = ""
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Closes the recordsets before their connections, sets each to Nothing, and ends the process
    ''' even if a close fails.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If rst_pass IsNot Nothing AndAlso rst_pass.State > 0 Then
                rst_pass.Close()
                rst_pass = Nothing
            End If

            If server_rst IsNot Nothing AndAlso server_rst.State > 0 Then
                server_rst.Close()
                server_rst = Nothing
            End If

            If serv_cn IsNot Nothing AndAlso serv_cn.State > 0 Then
                serv_cn.Close()
                serv_cn = Nothing
            End If

            If dbs IsNot Nothing AndAlso dbs.State > 0 Then
                dbs.Close()
                dbs = Nothing
            End If

            End ' salir del programa

        Catch ex As Exception
            Err.Clear()
            End
        End Try


    End Sub

    ''' <summary>
    ''' Only digits and control keys such as Backspace reach the operator number box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ConfiguraciónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfiguraciónToolStripMenuItem.Click
        Frm_server.ShowDialog()
    End Sub

    ''' <summary>
    ''' Letters and digits are accepted and upper-cased as typed, and control keys and separators
    ''' such as space pass through; other keys are blocked.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            If Char.IsLower(e.KeyChar) Then
                e.KeyChar = UCase(e.KeyChar)
            End If
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If (e.Handled = CBool(e.KeyChar <> Chr(39))) Then
                e.Handled = True
            ElseIf (e.Handled = CBool(e.KeyChar <> Chr(34))) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If


    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        ' The whole text passes through valida_textbox on every change, which also covers pasted
        ' text that skips KeyPress.
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub frmpass_AutoValidateChanged(sender As Object, e As EventArgs) Handles Me.AutoValidateChanged

    End Sub

    ''' <summary>
    ''' Restores TopLevel, which the successful login cleared, whenever this form becomes visible
    ''' again.
    ''' </summary>
    Private Sub frmpass_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            If Not Me.TopLevel Then
                Me.TopLevel = True
            End If
        End If
    End Sub
End Class
