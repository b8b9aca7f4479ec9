' Shows the stored photos of one account and can open that account's map location. A caller passes
' the account and its name to carga_img, which checks that a db_img schema and an imagenes table
' exist, then opens the account's row into rst_img. For each non-null blob in ubicacion1 to
' ubicacion8, imagen_prv writes the bytes through the shared binary mystream to a file under
' %APPDATA%\tellatra, loads that file into PictureBox2 to PictureBox9, and deletes it. Clicking a
' thumbnail hides all eight thumbnails and puts its image in PictureBox1, and clicking PictureBox1
' reverses this. rst_img and dbs_i stay open after loading and are closed in FormClosed.
Imports System.Data.OleDb
Imports ADODB
Public Class frm_img
    Private lengua As New lenguaje
    ''' <summary>
    ''' Recreated on each carga_img call and left open afterwards, so that PictureBox4_Click can
    ''' still read fields from rst_img; FormClosed closes both.
    ''' </summary>
    Dim dbs_i As New ADODB.Connection
    Dim rst_img As New ADODB.Recordset
    Dim fd As Field
    ''' <summary>
    ''' One binary stream is shared by imagen_prv and PictureBox4_Click. Each use opens it and
    ''' closes it again, including in its Catch, so the next Open finds it closed and empty.
    ''' </summary>
    Dim mystream As New ADODB.Stream
    ''' <summary>
    ''' Set by carga_img and later used as the key for the cliente lookup in the map menu handler.
    ''' </summary>
    Dim cuenta_img As String
    Dim nom_cuenta_img As String

    Private Sub SalirToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' State 0 means closed, so only open objects are closed. This also covers a form that closes
    ''' before carga_img opened anything. The recordset is closed before its connection.
    ''' </summary>
    Private Sub frm_img_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If rst_img.State > 0 Then
            rst_img.Close()
        End If
        If dbs_i.State > 0 Then
            dbs_i.Close()
        End If
        rst_img = Nothing
        dbs_i = Nothing
    End Sub

    ''' <summary>
    ''' Escape closes the form, which runs the FormClosed cleanup.
    ''' </summary>
    Private Sub frm_img_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frm_img_Load(sender As Object, e As System.EventArgs) Handles Me.Load

    End Sub
    ''' <summary>
    ''' Entry point that fills the form for one account. When the schema or the table is missing, it
    ''' shows a message and closes the form itself, so the caller may find the form already closed.
    ''' Any exception is shown in a message box and swallowed, and the cursor is reset; images
    ''' loaded before the error stay visible.
    ''' </summary>
    Friend Sub carga_img(ByVal cuenta As String, ByVal nom_cuenta As String)
        lengua.lgj_frm_img()
        Dim rst As New ADODB.Recordset
        cuenta_img = cuenta
        nom_cuenta_img = nom_cuenta
        Try
            ' Clears every box so a reused form never shows the previous account's photos, and
            ' shows the thumbnails again that a click on one of them hid.
            PictureBox1.Image = Nothing
            PictureBox2.Image = Nothing
            PictureBox3.Image = Nothing
            PictureBox4.Image = Nothing
            PictureBox5.Image = Nothing
            PictureBox6.Image = Nothing
            PictureBox7.Image = Nothing
            PictureBox8.Image = Nothing
            PictureBox9.Image = Nothing
            ' Calling the PictureBox1 click handler directly puts the form back into thumbnail
            ' mode with an empty large view.
            PictureBox1_Click1(PictureBox1, EventArgs.Empty)
            rst_img = New ADODB.Recordset
            dbs_i = New ADODB.Connection
            ' The type is set while the stream is closed, so every later Open starts in binary
            ' mode and Write accepts the byte arrays read from the blob fields.
            mystream.Type = StreamTypeEnum.adTypeBinary
            ' Looks in the schemata catalog on base_ver for a schema named db_img. No row means no
            ' photos were ever stored, and the form ends with a message.
            rst.Open("select schema_name from schemata WHERE schema_name = 'db_img'", base_ver, CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockUnspecified)
            If Not rst.EOF Then
                If carga_db(dbs_i, "db_img") Then
                End If
            Else
                ' The message language follows the global idioma: English only for "English",
                ' Spanish otherwise. The same pair of messages is used for a missing table below.
                If idioma = "English" Then
                    MsgBox("There are no Client Entered Photos", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("No Existen Fotos Ingresadas del Cliente", MsgBoxStyle.Exclamation)
                End If
                If dbs_i.State > 0 Then dbs_i.Close()
                rst.Close()
                Me.Close()
                Exit Sub
            End If
            rst.Close()

            ' Existe is asked about the imagenes table in db_img; a missing table is reported
            ' exactly like a missing schema.
            If Not Existe("imagenes", "db_img") Then
                If idioma = "English" Then
                    MsgBox("There are no Client Entered Photos", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("No Existen Fotos Ingresadas del Cliente", MsgBoxStyle.Exclamation)
                End If
                dbs_i.Close()
                Me.Close()
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = dbs_i
            cmd.CommandText = "select * from imagenes where cuenta_mst = ?"
            ' The parameter size is the account's length, but at least 1, because a
            ' variable-length parameter needs a positive size. A Nothing account is sent as "".
            ' For example, "A12" gives a size of 3.
            cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(cuenta)), If(cuenta, "")))
            rst_img.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' Only the current first row is used; if several rows match the account, the others
            ' are never read.
            If Not rst_img.EOF Then

                ' Each slot is checked on its own, and slot N always goes to PictureBox N+1. A
                ' null slot leaves that box empty, since every box was cleared above.
                If Not IsDBNull(rst_img.Fields("ubicacion1").Value) Then
                    imagen_prv("1", rst_img)
                End If

                If Not IsDBNull(rst_img.Fields("ubicacion2").Value) Then
                    imagen_prv("2", rst_img)
                End If

                If Not IsDBNull(rst_img.Fields("ubicacion3").Value) Then
                    imagen_prv("3", rst_img)
                End If

                If Not IsDBNull(rst_img.Fields("ubicacion4").Value) Then
                    imagen_prv("4", rst_img)

                End If
                '--------------------------------------------------------------------------------Siguiente imagen
                If Not IsDBNull(rst_img.Fields("ubicacion5").Value) Then
                    imagen_prv("5", rst_img)

                End If
                If Not IsDBNull(rst_img.Fields("ubicacion6").Value) Then
                    imagen_prv("6", rst_img)
                End If
                '--------------------------------------------------------------------------------Siguiente imagen
                If Not IsDBNull(rst_img.Fields("ubicacion7").Value) Then
                    imagen_prv("7", rst_img)
                End If
                If Not IsDBNull(rst_img.Fields("ubicacion8").Value) Then
                    imagen_prv("8", rst_img)
                End If
            End If
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Displays one slot. numero "1" to "8" selects the nombreN file name, the ubicacionN blob and
    ''' PictureBox N+1; any other value opens and closes the stream without loading anything. For
    ''' example, numero "3" with nombre3 "casa.jpg" writes ubicacion3 to
    ''' %APPDATA%\tellatra\casa.jpg, loads it into PictureBox4 and deletes the file. PictureBox.Load
    ''' takes a path, which is why the bytes pass through a file.
    ''' </summary>
    Private Sub imagen_prv(ByVal numero As String, ByVal rst As ADODB.Recordset)
        Try
            ' A freshly opened stream is empty, and Close discards its content, so each saved file
            ' holds only this slot's bytes.
            mystream.Open()
            If numero = "1" Then
                Dim ruta As String = ruta_img(rst.Fields("nombre1").Value)
                mystream.Write(rst.Fields("ubicacion1").Value)
                ' Overwrite mode lets a leftover file with the same name be replaced instead of
                ' failing.
                mystream.SaveToFile(ruta, SaveOptionsEnum.adSaveCreateOverWrite)
                PictureBox2.Load(ruta)
                Kill(ruta)
            ElseIf numero = "2" Then
                Dim ruta As String = ruta_img(rst.Fields("nombre2").Value)
                mystream.Write(rst.Fields("ubicacion2").Value)
                mystream.SaveToFile(ruta, SaveOptionsEnum.adSaveCreateOverWrite)
                PictureBox3.Load(ruta)
                Kill(ruta)
            ElseIf numero = "3" Then
                Dim ruta As String = ruta_img(rst.Fields("nombre3").Value)
                mystream.Write(rst.Fields("ubicacion3").Value)
                mystream.SaveToFile(ruta, SaveOptionsEnum.adSaveCreateOverWrite)
                PictureBox4.Load(ruta)
                Kill(ruta)
            ElseIf numero = "4" Then
                Dim ruta As String = ruta_img(rst.Fields("nombre4").Value)
                mystream.Write(rst.Fields("ubicacion4").Value)
                mystream.SaveToFile(ruta, SaveOptionsEnum.adSaveCreateOverWrite)
                PictureBox5.Load(ruta)
                Kill(ruta)
            ElseIf numero = "5" Then
                Dim ruta As String = ruta_img(rst.Fields("nombre5").Value)
                mystream.Write(rst.Fields("ubicacion5").Value)
                mystream.SaveToFile(ruta, SaveOptionsEnum.adSaveCreateOverWrite)
                PictureBox6.Load(ruta)
                Kill(ruta)
            ElseIf numero = "6" Then
                Dim ruta As String = ruta_img(rst.Fields("nombre6").Value)
                mystream.Write(rst.Fields("ubicacion6").Value)
                mystream.SaveToFile(ruta, SaveOptionsEnum.adSaveCreateOverWrite)
                PictureBox7.Load(ruta)
                Kill(ruta)
            ElseIf numero = "7" Then
                Dim ruta As String = ruta_img(rst.Fields("nombre7").Value)
                mystream.Write(rst.Fields("ubicacion7").Value)
                mystream.SaveToFile(ruta, SaveOptionsEnum.adSaveCreateOverWrite)
                PictureBox8.Load(ruta)
                Kill(ruta)
            ElseIf numero = "8" Then
                Dim ruta As String = ruta_img(rst.Fields("nombre8").Value)
                mystream.Write(rst.Fields("ubicacion8").Value)
                mystream.SaveToFile(ruta, SaveOptionsEnum.adSaveCreateOverWrite)
                PictureBox9.Load(ruta)
                Kill(ruta)
            End If

            mystream.Close()
        Catch ex As Exception
            ' If Load or ruta_img throws, the stream may still be open here. Closing it keeps the
            ' next slot's Open from failing, and any file already written is not deleted.
            If mystream.State > 0 Then
                mystream.Close()
            End If

            MsgBox(ex.Message)
            Err.Clear()
        End Try


    End Sub


    ''' <summary>
    ''' Resolves a stored file name to a full path inside %APPDATA%\tellatra\. Any name that lands
    ''' outside that folder, such as "..\x" or an absolute path, is rejected with an IOException. A
    ''' Nothing or DBNull name resolves to the folder itself.
    ''' </summary>
    Private Function ruta_img(ByVal nombre As Object) As String
        ' The base keeps its trailing separator, so a sibling folder such as "tellatra2" cannot pass
        ' the prefix check below.
        Dim base As String = IO.Path.GetFullPath(Environ("appdata") + "\tellatra" & "\")
        ' Example: "foto.jpg" resolves to base & "foto.jpg" and passes the check. "..\x" resolves
        ' to %APPDATA%\x, which lacks the prefix, so the IOException reaches the caller's Catch
        ' and is shown in a message box.
        Dim ruta As String = IO.Path.GetFullPath(base & If(nombre Is Nothing OrElse IsDBNull(nombre), "", nombre.ToString))
        If Not ruta.StartsWith(base, StringComparison.OrdinalIgnoreCase) Then
            Throw New IO.IOException("Nombre de archivo no válido")
        End If
        Return ruta
    End Function

    Private Sub SalirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every thumbnail handler follows this pattern: it hides all eight thumbnails so that only
    ''' PictureBox1 is seen, then points PictureBox1 at the clicked box's Image object. This is a
    ''' shared reference, not a copy.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        Try
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox5.Visible = False
            PictureBox6.Visible = False
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            PictureBox9.Visible = False
            PictureBox1.Image = PictureBox2.Image
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Restores all thumbnails and empties the large view; Refresh repaints it at once. carga_img
    ''' also calls this handler to reset the view.
    ''' </summary>
    Private Sub PictureBox1_Click1(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        PictureBox2.Visible = True
        PictureBox3.Visible = True
        PictureBox4.Visible = True
        PictureBox5.Visible = True
        PictureBox6.Visible = True
        PictureBox7.Visible = True
        PictureBox8.Visible = True
        PictureBox9.Visible = True
        PictureBox1.Image = Nothing
        PictureBox1.Refresh()
    End Sub

    Private Sub PictureBox3_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox3.Click
        Try
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox5.Visible = False
            PictureBox6.Visible = False
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            PictureBox9.Visible = False
            PictureBox1.Image = PictureBox3.Image
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Besides showing its image, this handler writes the ubicacion3 blob to the nombre3 path and
    ''' deletes it again. It needs rst_img to be open on a row; otherwise the Catch reports the
    ''' error.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox4.Click
        Try
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox5.Visible = False
            PictureBox6.Visible = False
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            PictureBox9.Visible = False
            ' Opened before the Try can fail on a field, so the Catch closes the stream to keep it
            ' reusable.
            mystream.Open()
            mystream.Write(rst_img.Fields("ubicacion3").Value)
            Dim ruta As String = ruta_img(rst_img.Fields("nombre3").Value)
            mystream.SaveToFile(ruta, SaveOptionsEnum.adSaveCreateOverWrite)
            mystream.Close()
            Kill(ruta)

            PictureBox1.Image = PictureBox4.Image
        Catch ex As Exception
            If mystream.State > 0 Then
                mystream.Close()
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    Private Sub PictureBox5_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox5.Click
        Try
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox5.Visible = False
            PictureBox6.Visible = False
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            PictureBox9.Visible = False
            PictureBox1.Image = PictureBox5.Image
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    Private Sub PictureBox6_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox6.Click
        Try
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox5.Visible = False
            PictureBox6.Visible = False
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            PictureBox9.Visible = False
            PictureBox1.Image = PictureBox6.Image
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    Private Sub PictureBox7_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox7.Click
        Try
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox5.Visible = False
            PictureBox6.Visible = False
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            PictureBox9.Visible = False
            PictureBox1.Image = PictureBox7.Image
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    Private Sub PictureBox8_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox8.Click
        Try
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox5.Visible = False
            PictureBox6.Visible = False
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            PictureBox9.Visible = False
            PictureBox1.Image = PictureBox8.Image
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    Private Sub PictureBox9_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox9.Click
        Try
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox5.Visible = False
            PictureBox6.Visible = False
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            PictureBox9.Visible = False
            PictureBox1.Image = PictureBox9.Image
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub


    ''' <summary>
    ''' Returns True when the upper-cased system folder path does not contain SYSTEM32, and False
    ''' otherwise.
    ''' </summary>
    Public Shared Function Is64BitOperatingSystem() As Boolean
        If Not Environment.GetFolderPath(Environment.SpecialFolder.System).ToUpper().Contains("SYSTEM32") Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Ensures that a value named after the executable's file name exists under the
    ''' FEATURE_BROWSER_EMULATION key in HKEY_LOCAL_MACHINE. The Wow6432Node path is used when
    ''' Is64BitOperatingSystem returns True. An existing value is never changed. Writing to this
    ''' hive can be refused, and any such failure only shows a message.
    ''' </summary>
    Private Sub IEbrowserFix()
        Dim BrowserRoot As [String]

        Try
            ' Paths of registry key to change
            ' 32 bit -> "SOFTWARE\Microsoft\Internet Explorer\MAIN\FeatureControl\FEATURE_BROWSER_EMULATION"
            ' 64 bit -> "SOFTWARE\Wow6432Node\Microsoft\Internet Explorer\MAIN\FeatureControl\FEATURE_BROWSER_EMULATION"
            BrowserRoot = ""
            If Is64BitOperatingSystem() Then
                BrowserRoot = "SOFTWARE\Wow6432Node\Microsoft\Internet Explorer\MAIN\FeatureControl\FEATURE_BROWSER_EMULATION"
            Else
                BrowserRoot = "SOFTWARE\Microsoft\Internet Explorer\MAIN\FeatureControl\FEATURE_BROWSER_EMULATION"
            End If

            ' The key is first opened read-only, just to test for an existing value. CreateSubKey
            ' is used only when the key itself is absent.
            Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(BrowserRoot, False)
            If Key Is Nothing Then
                Key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(BrowserRoot)
            End If
            If Key IsNot Nothing Then
                Dim AppName As [String] = System.Environment.GetCommandLineArgs()(0)
                Dim FileName As [String] = IO.Path.GetFileName(AppName)
                Dim Value As Object = Key.GetValue(FileName)
                If Value Is Nothing Then
                    ' change key so Key must be writeable for this

                    Key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(BrowserRoot, True)
                    ' Value is rebound from the read value to a writable key; CreateSubKey opens
                    ' the key when it already exists. SetValue and Close are then late-bound calls
                    ' on that key.
                    Value = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(BrowserRoot, Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
                    ' http://msdn.microsoft.com/en-us/library/ee330730%28v=vs.85%29.aspx#browser_emulation
                    Dim emulatorVal As Version = System.Environment.OSVersion.Version  ' MS gives version numbers like 5.1 (XP) to 6.1 (Win7) so 6.1 means Win7 OS

                    ' The DWORD written depends on the OS major.minor version: 6.1 writes 9000,
                    ' 6.2 writes 10000 and 5.1 writes 8000. Any other version writes nothing,
                    ' although the writable key is still closed.
                    If emulatorVal.Major = 6 And emulatorVal.Minor = 1 Then
                        Value.SetValue(FileName, 9000, Microsoft.Win32.RegistryValueKind.DWord)
                    ElseIf emulatorVal.Major = 6 And emulatorVal.Minor = 2 Then
                        Value.SetValue(FileName, 10000, Microsoft.Win32.RegistryValueKind.DWord)
                    ElseIf emulatorVal.Major = 5 And emulatorVal.Minor = 1 Then
                        Value.SetValue(FileName, 8000, Microsoft.Win32.RegistryValueKind.DWord)
                    End If
                    Value.Close()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the account saved by carga_img in cliente through the dbs connection. Only a
    ''' non-null, non-empty maps_google value opens Frm_web. That value goes through borra_space and
    ''' is appended to the maps query address. Frm_web also receives the account, its name and the
    ''' raw maps_google text before being shown. With no matching row, nothing happens.
    ''' </summary>
    Private Sub MapaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MapaToolStripMenuItem.Click
        Try
            Dim rst As New ADODB.Recordset
            Dim maps As String
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = dbs
            cmd.CommandText = "select cuenta,nombre,maps_google from cliente where cuenta = ?"
            ' This uses the same sizing rule as the photo query: the account length, with a
            ' minimum of 1, and "" for Nothing.
            cmd.Parameters.Append(cmd.CreateParameter("cuenta", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(cuenta_img)), If(cuenta_img, "")))
            rst.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If Not rst.EOF Then
                If Not IsDBNull(rst.Fields("maps_google").Value) Then
                    If rst.Fields("maps_google").Value.ToString <> "" Then
                        maps = borra_space(rst.Fields("maps_google").Value.ToString)

                        Dim link As String = "https://www.google.com/maps?q=" & maps
                        Frm_web.cargar_mapa(link, cuenta_img, nom_cuenta_img, rst.Fields("maps_google").Value.ToString)
                        Frm_web.Show()
                    End If
                End If
            End If
            ' This line is reached only when no exception occurred; errors skip it and go to the
            ' message box.
            rst.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
End Class
