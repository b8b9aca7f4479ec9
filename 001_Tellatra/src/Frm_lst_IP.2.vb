''' <summary>
''' Lists the IP cameras stored in the camaraIP table for one account and opens a viewer form for a
''' camera, either on its own while the list is loading or when the user double-clicks a row.
''' carga_IP fills the labels and the list from a recordset held in the rst_cam field. It may hand a
''' matching camera straight to a viewer and close itself before the list is ever shown modally. The
''' viewer is chosen per camera from its chrome and vlc_player flags: Frm_web2 for VLC, and
''' otherwise Frm_web1 with the address, which may carry credentials in front of it. The load
''' handler applies the language texts, and the closed handler releases any recordset still open.
''' </summary>
Public Class Frm_lst_IP

    ''' <summary>
    ''' Recordset shared by carga_IP, the load handler and the closed handler; the closed handler
    ''' and the error path close it only when its State is nonzero, that is, open.
    ''' </summary>
    Private rst_cam As ADODB.Recordset
    ''' <summary>
    ''' Supplies the form's texts in the current language; it is used once, in the load handler.
    ''' </summary>
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Shows the cameras of account cuenta_mst, titled with nom_cuenta. When status is True, rows
    ''' can open a viewer at once, which closes this form and exits without showing the list;
    ''' otherwise every row is listed and the form is shown modally.
    ''' </summary>
    Public Sub carga_IP(ByVal cuenta_mst As String, ByVal nom_cuenta As String, ByVal status As Boolean)

        Dim frm_Camaras As New Frm_web
        Dim frm_Camaras1 As New Frm_web1
        Dim frm_Camaras2 As New Frm_web2
        Dim Navegador As String

        Try

            ' Label2 and Label4 keep the account number and name; the double-click handler reads
            ' Label2 back to query the selected camera, and both labels are passed to every
            ' viewer.
            Me.Label2.Text = cuenta_mst
            Me.Label4.Text = nom_cuenta
            ' Clearing both items and columns lets carga_IP run again on the same form without
            ' duplicating columns.
            Me.ListView1.Items.Clear()
            Me.ListView1.Columns.Clear()
            With Me.ListView1.Columns
                .Add("ID", 120, HorizontalAlignment.Left)
                .Add("Area", 250, HorizontalAlignment.Left)
                .Add("Zona", 70, HorizontalAlignment.Left)

            End With

            rst_cam = New ADODB.Recordset
            ' Single quotes in the account are doubled so the value stays inside the SQL string
            ' literal; for example A'1 becomes A''1.
            rst_cam.Open("select * from camaraIP where cuenta_mst = '" & Replace(cuenta_mst, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            While Not rst_cam.EOF
                Dim Define As Boolean
                Dim Valor As Boolean
                Dim IP As String
                ' Navegador is recomputed per row. The default is iexplorer; a true chrome flag
                ' sets "chome", and a true vlc_player flag then overrides it, so a row with both
                ' flags set goes to VLC. Flags are compared as the text "True", so DBNull or any
                ' other value counts as false.
                If status = True Then
                    Navegador = ""
                    If IsDBNull(rst_cam.Fields("chrome").Value) = False AndAlso rst_cam.Fields("chrome").Value.ToString = "True" Then
                        Navegador = "chome"
                    End If
                    If IsDBNull(rst_cam.Fields("vlc_player").Value) = False AndAlso rst_cam.Fields("vlc_player").Value.ToString = "True" Then
                        Navegador = "vlc_player"
                    End If

                    If Navegador = "" Then
                        Navegador = "iexplorer"
                    End If

                    ' With Label21 at "1", a row with a zone opens only if its zone equals the
                    ' event's zone, and a row without a zone opens if its grabador flag is true.
                    ' Any other Label21 value clears status, so later rows skip this whole block.
                    If frm_events.Label21.Text = "1" Then
                        If IsDBNull(rst_cam.Fields("zona").Value) = False And Not rst_cam.Fields("zona").Value.ToString = "" Then
                            ' CInt throws on a zone that is not numeric; the exception ends in the
                            ' Catch block and the list is never shown.
                            Dim zona As Integer = CInt(rst_cam.Fields("zona").Value.ToString)
                            ' The event zone is read from the last five characters of Label25,
                            ' passed through Valor_Dev and converted with CInt.
                            Dim Zona_Eve As Integer = CInt(Valor_Dev(Strings.Right(frm_events.Label25.Text, 5)))
                            If zona = Zona_Eve Then
                                Define = True
                                ' Select Case on a True value runs the first Case whose Boolean
                                ' expression is True, so this picks the branch by Navegador. A row
                                ' set to "chome" matches no Case and is simply added to the list
                                ' below.
                                Select Case Define
                                    Case Navegador = "vlc_player"
                                        IP = rst_cam.Fields("direccion_ip").Value.ToString
                                        frm_Camaras2.cargar_web(IP, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                        frm_Camaras2.Show()
                                        Me.Close()
                                        rst_cam.Close()
                                        rst_cam = Nothing
                                        Exit Sub
                                    Case Navegador = "iexplorer"
                                        If IsDBNull(rst_cam.Fields("usuario").Value) = False Then
                                            If rst_cam.Fields("usuario").Value.ToString <> "" Then
                                                If IsDBNull(rst_cam.Fields("password").Value) = False Then
                                                    If rst_cam.Fields("password").Value.ToString <> "" Then
                                                        frm_Camaras1.cargar_web("http://" & rst_cam.Fields("usuario").Value.ToString & ":" & rst_cam.Fields("password").Value.ToString & "@" & rst_cam.Fields("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                                        frm_Camaras1.Show()
                                                        Me.Close()
                                                        rst_cam.Close()
                                                        rst_cam = Nothing
                                                        Exit Sub
                                                    Else
                                                        frm_Camaras1.cargar_web(rst_cam.Fields("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                                        frm_Camaras1.Show()
                                                        Me.Close()
                                                        rst_cam.Close()
                                                        rst_cam = Nothing
                                                        Exit Sub
                                                    End If
                                                End If
                                            Else
                                                frm_Camaras1.cargar_web(rst_cam.Fields("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                                frm_Camaras1.Show()
                                                Me.Close()
                                                rst_cam.Close()
                                                rst_cam = Nothing
                                                Exit Sub
                                            End If
                                        End If
                                        ' Reached when usuario or password is DBNull, since those
                                        ' nested Ifs have no Else; the bare address is used.
                                        frm_Camaras1.cargar_web(rst_cam.Fields("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                        frm_Camaras1.Show()
                                        Me.Close()
                                        rst_cam.Close()
                                        rst_cam = Nothing
                                        Exit Sub
                                End Select
                            End If
                        Else
                            ' This uses And, so the text comparison also runs when the value is
                            ' DBNull; DBNull.ToString yields an empty string, so the test is
                            ' simply false.
                            If IsDBNull(rst_cam.Fields("grabador").Value) = False And rst_cam.Fields("grabador").Value.ToString = "True" Then
                                Valor = True
                                ' Same viewer selection as the zone branch above; Valor only
                                ' serves as the True value that Select Case tests each Case
                                ' against.
                                Select Case Valor
                                    Case Navegador = "vlc_player"
                                        IP = rst_cam.Fields("direccion_ip").Value.ToString
                                        frm_Camaras2.cargar_web(IP, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                        frm_Camaras2.Show()
                                        Me.Close()
                                        rst_cam.Close()
                                        rst_cam = Nothing
                                        Exit Sub
                                    Case Navegador = "iexplorer"
                                        If IsDBNull(rst_cam.Fields("usuario").Value) = False Then
                                            If rst_cam.Fields("usuario").Value.ToString <> "" Then
                                                If IsDBNull(rst_cam.Fields("password").Value) = False Then
                                                    If rst_cam.Fields("password").Value.ToString <> "" Then
                                                        frm_Camaras1.cargar_web("http://" & rst_cam.Fields("usuario").Value.ToString & ":" & rst_cam.Fields("password").Value.ToString & "@" & rst_cam.Fields("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                                        frm_Camaras1.Show()
                                                        Me.Close()
                                                        rst_cam.Close()
                                                        rst_cam = Nothing
                                                        Exit Sub
                                                    Else

                                                        frm_Camaras1.cargar_web(rst_cam.Fields("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                                        frm_Camaras1.Show()
                                                        Me.Close()
                                                        rst_cam.Close()
                                                        rst_cam = Nothing
                                                        Exit Sub
                                                    End If
                                                End If
                                            Else
                                                frm_Camaras1.cargar_web(rst_cam.Fields("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                                frm_Camaras1.Show()
                                                Me.Close()
                                                rst_cam.Close()
                                                rst_cam = Nothing
                                                Exit Sub
                                            End If
                                        End If
                                        frm_Camaras1.cargar_web(rst_cam.Fields("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                        frm_Camaras1.Show()
                                        Me.Close()
                                        rst_cam.Close()
                                        rst_cam = Nothing
                                        Exit Sub
                                End Select
                            End If
                        End If
                    Else
                        status = False
                    End If

                End If
                Dim ListaI As ListViewItem
                ' Rows reaching here are listed with id, area and zona. SubItems.Add(1) creates a
                ' subitem whose text starts as "1" and is at once replaced by the area; likewise 2
                ' is replaced by the zone.
                ListaI = ListView1.Items.Add(rst_cam.Fields("id").Value.ToString)
                ListaI.SubItems.Add(1).Text = rst_cam.Fields("area").Value.ToString
                ListaI.SubItems.Add(2).Text = rst_cam.Fields("zona").Value.ToString
                ListaI = Nothing
                rst_cam.MoveNext()
            End While
            ' The recordset is released before the dialog, so the field is Nothing while the list
            ' is shown.
            rst_cam.Close()
            rst_cam = Nothing

            ' ShowDialog blocks the caller until the user closes the list.
            Me.ShowDialog()

        Catch ex As Exception
            ' Any error is reported in a message box and the recordset is released; an error before
            ' ShowDialog leaves the list unshown.
            MsgBox(ex.Message)
            If rst_cam IsNot Nothing Then
                If rst_cam.State > 0 Then rst_cam.Close()
                rst_cam = Nothing
            End If
            Err.Clear()
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        ' Closing raises FormClosed, which releases the recordset.
        Me.Close()
    End Sub

    Private Sub Frm_lst_IP_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' State 0 means closed, so only an open recordset is closed before the reference is
        ' dropped; after Load alone the field holds an unopened recordset.
        If rst_cam IsNot Nothing Then
            If rst_cam.State > 0 Then rst_cam.Close()
            rst_cam = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Opens the viewer for the chosen row with the same browser choice as carga_IP, but this list
    ''' stays open and each double-click creates new viewer forms.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView1.DoubleClick
        Try
            Dim frm_Camaras As New Frm_web
            Dim frm_Camaras1 As New Frm_web1
            Dim frm_Camaras2 As New Frm_web2
            ' This local recordset hides the field, so the closed handler never sees it; it is
            ' closed at the end of the handler, but not when an exception skips that line.
            Dim rst_cam As ADODB.Recordset
            Dim Navegador As String
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    rst_cam = New ADODB.Recordset
                    ' The query matches both the account kept in Label2 and the id shown in the
                    ' first column of the focused item, each with its quotes doubled.
                    rst_cam.Open("select * from camaraIP where cuenta_mst = '" & Replace(Me.Label2.Text, "'", "''") & "'and id = '" & Replace(ListView1.FocusedItem.Text, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rst_cam.EOF = False Then
                        Dim Define As Boolean
                        Dim IP As String
                        Navegador = ""
                        If IsDBNull(rst_cam.Fields("chrome").Value) = False AndAlso rst_cam.Fields("chrome").Value.ToString = "True" Then
                            Navegador = "chome"
                        End If
                        If IsDBNull(rst_cam.Fields("vlc_player").Value) = False AndAlso rst_cam.Fields("vlc_player").Value.ToString = "True" Then
                            Navegador = "vlc_player"
                        End If
                        If Navegador = "" Then
                            Navegador = "iexplorer"
                        End If
                        ' Define is True only so Select Case can test each Case condition; "chome"
                        ' matches neither Case and opens nothing.
                        Define = True
                        Select Case Define
                            Case Navegador = "vlc_player"
                                IP = rst_cam.Fields("direccion_ip").Value.ToString
                                frm_Camaras2.cargar_web(IP, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                frm_Camaras2.Show()
                            Case Navegador = "iexplorer"
                                If IsDBNull(rst_cam.Fields("usuario").Value) = False Then
                                    If rst_cam.Fields("usuario").Value.ToString <> "" Then
                                        If IsDBNull(rst_cam.Fields("password").Value) = False Then
                                            If rst_cam.Fields("password").Value.ToString <> "" Then
                                                frm_Camaras1.cargar_web("http://" & rst_cam.Fields("usuario").Value.ToString & ":" & rst_cam.Fields("password").Value.ToString & "@" & rst_cam.Fields("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                                frm_Camaras1.Show()
                                            Else
                                                frm_Camaras1.cargar_web(rst_cam.Fields("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                                frm_Camaras1.Show()
                                            End If
                                        End If
                                    Else
                                        frm_Camaras1.cargar_web(rst_cam.Fields("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                        frm_Camaras1.Show()
                                    End If
                                End If
                                ' Covers the paths where the nested checks opened nothing, such as
                                ' a DBNull user or password, by falling back to the bare address.
                                If Not frm_Camaras1.Visible Then
                                    frm_Camaras1.cargar_web(rst_cam.Fields("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam.Fields("area").Value.ToString)
                                    frm_Camaras1.Show()
                                End If
                        End Select
                    End If
                    rst_cam.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Frm_lst_IP_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Applies this form's language texts before it is shown.
        lengua.lgj_frm_lst_ip()
        ' An unopened recordset is created so the field is not Nothing; carga_IP replaces it with
        ' a new one before opening.
        rst_cam = New ADODB.Recordset
    End Sub

    
End Class
