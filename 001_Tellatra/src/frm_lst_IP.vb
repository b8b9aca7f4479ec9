Imports ADODB
Imports System.Windows.Forms
Public Class Frm_lst_IP

    ''' <summary>
    ''' Recordset over the account's camaraIP rows. carga_IP closes and releases it on every exit
    ''' path, and FormClosed closes it if it is still open.
    ''' </summary>
    Dim rst_cam As Recordset
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Records which viewer carga_IP opened straight away instead of showing the list: 0 none, 1
    ''' form_web1, 2 form_web2. Load reads it to decide what to show.
    ''' </summary>
    Dim frm_value_wb As Integer = 0
    ''' <summary>
    ''' Both viewer fields are replaced by new instances whenever a camera is opened, so each one
    ''' refers to the last viewer created.
    ''' </summary>
    Dim form_web1 As New Frm_web1
    Dim form_web2 As New Frm_web2

    ''' <summary>
    ''' Fills the labels and list for one account. With status True and frm_events.Label21 reading
    ''' "1", the first row in recordset order that matches the active zone (or, among rows with no
    ''' zone, the first recorder row) is opened in a viewer, and the method returns without showing
    ''' the list. If Label21 reads anything else, status becomes False and the list is shown modally
    ''' after loading. If Label21 is "1" but no row qualifies, or the account has no rows, status
    ''' stays True and the list is filled but never shown.
    ''' </summary>
    Sub carga_IP(ByVal cuenta_mst As String, ByVal nom_cuenta As String, ByVal status As Boolean)

        Try

            ' None until a modal showing below ends; frm_events then knows the list was already seen.
            Me.DialogResult = DialogResult.None
            Label2.Text = cuenta_mst
            Label4.Text = nom_cuenta

            ' Columns are cleared as well as items, so a repeated call does not duplicate the
            ' headers.
            ListView1.Items.Clear()
            ListView1.Columns.Clear()

            With Me.ListView1.Columns
                .Add("ID", 120, HorizontalAlignment.Left)
                .Add("Area", 250, HorizontalAlignment.Left)
                .Add("Zona", 70, HorizontalAlignment.Left)
            End With

            rst_cam = New Recordset
            ' Single quotes in the account are doubled so the value stays inside the SQL literal.
            ' The query runs on the shared dbs connection.
            rst_cam.Open("select * from camaraIP where cuenta_mst = '" & Replace(cuenta_mst, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Do While Not rst_cam.EOF

                ' Once status is set False below, later rows skip this whole block and are only
                ' listed.
                If status = True Then

                    Dim navegador As String = ""

                    ' Boolean columns read "True" through ToString. vlc_player is checked after
                    ' chrome, so it wins when both are set. Only "vlc_player" and "iexplorer" have
                    ' Case branches below, so any other value leaves the row to be listed.
                    If Not IsDBNull(rst_cam("chrome").Value) AndAlso rst_cam("chrome").Value.ToString = "True" Then
                        navegador = "chome"
                    End If
                    If Not IsDBNull(rst_cam("vlc_player").Value) AndAlso rst_cam("vlc_player").Value.ToString = "True" Then
                        navegador = "vlc_player"
                    End If
                    If navegador = "" Then
                        navegador = "iexplorer"
                    End If

                    ' The automatic open runs only while frm_events.Label21 shows "1".
                    If frm_events.Label21.Text = "1" Then
                        If Not IsDBNull(rst_cam("zona").Value) And rst_cam("zona").Value.ToString <> "" Then

                            ' The zona text converts implicitly to Integer. A non-numeric value
                            ' throws and ends the whole load in the Catch below.
                            Dim zona As Integer = rst_cam("zona").Value.ToString
                            ' Only the last five characters of frm_events.Label25 are used, e.g.
                            ' "Zona 00012" gives "00012", which is passed to Valor_Dev.
                            Dim z_cam As Integer = Valor_Dev(Microsoft.VisualBasic.Right(frm_events.Label25.Text, 5))

                            If zona = z_cam Then

                                ' Each branch opens the viewer and records which one in
                                ' frm_value_wb. It closes the recordset itself because Exit Sub
                                ' skips the close after the loop.
                                Select Case navegador
                                    Case "vlc_player"
                                        ' The player gets the bare address, with no credentials.
                                        Dim direc_ip As String = rst_cam("direccion_ip").Value.ToString
                                        form_web2 = New Frm_web2
                                        form_web2.cargar_web(direc_ip, Me.Label2.Text, Me.Label4.Text, rst_cam("area").Value.ToString)
                                        frm_value_wb = 2
                                        rst_cam.Close()
                                        rst_cam = Nothing
                                        Exit Sub
                                    Case "iexplorer"
                                        ' Credentials are used only when usuario and password are
                                        ' both non-null and non-empty. An empty value on either
                                        ' opens the bare address. A null usuario or password falls
                                        ' out of these Ifs to the bare-address call after them.
                                        If Not IsDBNull(rst_cam("usuario").Value) Then
                                            If rst_cam("usuario").Value.ToString <> "" Then
                                                If Not IsDBNull(rst_cam("password").Value) Then
                                                    If rst_cam("password").Value.ToString <> "" Then
                                                        form_web1 = New Frm_web1
                                                        form_web1.cargar_web("http://" & rst_cam("usuario").Value.ToString & ":" & rst_cam("password").Value.ToString & "@" & rst_cam("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam("area").Value.ToString)
                                                        frm_value_wb = 1
                                                        rst_cam.Close()
                                                        rst_cam = Nothing
                                                        Exit Sub
                                                    Else
                                                        form_web1 = New Frm_web1
                                                        form_web1.cargar_web(rst_cam("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam("area").Value.ToString)
                                                        frm_value_wb = 1
                                                        rst_cam.Close()
                                                        rst_cam = Nothing
                                                        Exit Sub
                                                    End If
                                                End If
                                            Else
                                                form_web1 = New Frm_web1
                                                form_web1.cargar_web(rst_cam("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam("area").Value.ToString)
                                                frm_value_wb = 1
                                                rst_cam.Close()
                                                rst_cam = Nothing
                                                Exit Sub
                                            End If

                                        End If

                                        ' Reached when usuario or password is null; the bare
                                        ' address is opened.
                                        form_web1 = New Frm_web1
                                        form_web1.cargar_web(rst_cam("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam("area").Value.ToString)
                                        frm_value_wb = 1
                                        rst_cam.Close()
                                        rst_cam = Nothing
                                        Exit Sub
                                End Select

                            End If
                        Else
                            ' A row with no zone opens when its grabador flag reads "True",
                            ' whatever zone is active. The branches below choose the viewer and
                            ' credentials exactly as the zone-match branches do.
                            If (Not IsDBNull(rst_cam("grabador").Value)) And rst_cam("grabador").Value.ToString = "True" Then


                                Select Case navegador
                                    Case "vlc_player"
                                        Dim direc_ip As String = rst_cam("direccion_ip").Value.ToString
                                        form_web2 = New Frm_web2
                                        form_web2.cargar_web(direc_ip, Me.Label2.Text, Me.Label4.Text, rst_cam("area").Value.ToString)
                                        frm_value_wb = 2
                                        rst_cam.Close()
                                        rst_cam = Nothing
                                        Exit Sub
                                    Case "iexplorer"
                                        If Not IsDBNull(rst_cam("usuario").Value) Then
                                            If rst_cam("usuario").Value.ToString <> "" Then
                                                If Not IsDBNull(rst_cam("password").Value) Then
                                                    If rst_cam("password").Value.ToString <> "" Then
                                                        form_web1 = New Frm_web1
                                                        form_web1.cargar_web("http://" & rst_cam("usuario").Value.ToString & ":" & rst_cam("password").Value.ToString & "@" & rst_cam("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam("area").Value.ToString)
                                                        frm_value_wb = 1
                                                        rst_cam.Close()
                                                        rst_cam = Nothing
                                                        Exit Sub
                                                    Else
                                                        form_web1 = New Frm_web1
                                                        form_web1.cargar_web(rst_cam("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam("area").Value.ToString)
                                                        frm_value_wb = 1
                                                        rst_cam.Close()
                                                        rst_cam = Nothing
                                                        Exit Sub
                                                    End If
                                                End If
                                            Else
                                                form_web1 = New Frm_web1
                                                form_web1.cargar_web(rst_cam("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam("area").Value.ToString)
                                                frm_value_wb = 1
                                                rst_cam.Close()
                                                rst_cam = Nothing
                                                Exit Sub
                                            End If

                                        End If

                                        form_web1 = New Frm_web1
                                        form_web1.cargar_web(rst_cam("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst_cam("area").Value.ToString)
                                        frm_value_wb = 1
                                        rst_cam.Close()
                                        rst_cam = Nothing
                                        Exit Sub
                                End Select

                            End If

                        End If

                    Else
                        ' Without the active flag, the list is shown modally once loaded. status
                        ' is ByVal, so the caller's variable is unchanged.
                        status = False
                    End If

                End If

                ' Sub-items follow the ID, Area, Zona column order. The number passed to
                ' SubItems.Add becomes the initial text and is replaced at once by the column
                ' value.
                With ListView1.Items.Add(rst_cam("id").Value.ToString)
                    .SubItems.Add(1).Text = rst_cam("area").Value.ToString
                    .SubItems.Add(2).Text = rst_cam("zona").Value.ToString
                End With
                rst_cam.MoveNext()
            Loop
            rst_cam.Close()
            rst_cam = Nothing

            ' ShowDialog blocks the caller until the list is closed, and Load runs here.
            If status = False Then
                Me.TopLevel = True
                Me.ShowDialog()
            End If

        Catch ex As Exception
            ' Any failure shows its message and releases the recordset. Rows added before the error
            ' stay in the list.
            MsgBox(ex.Message)
            If rst_cam IsNot Nothing Then
                If rst_cam.State > 0 Then rst_cam.Close()
                rst_cam = Nothing
            End If
            Err.Clear()
        End Try
    End Sub


    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Frm_lst_IP_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A State above zero means the recordset is still open, so one that is unopened or already
        ' closed is only released.
        If rst_cam IsNot Nothing Then
            If rst_cam.State > 0 Then
                rst_cam.Close()
            End If
            rst_cam = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the focused row's record by account and id, then picks the viewer the same way
    ''' carga_IP does. The viewer is shown non-modally beside this list.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Dim direc_ip As String
        Try
            form_web1 = New Frm_web1
            form_web2 = New Frm_web2
            If ListView1.Items.Count > 0 And ListView1.SelectedItems.Count > 0 Then
                Dim rst As New Recordset
                ' The account comes from Label2, which carga_IP set, so the lookup matches the
                ' account whose list is on screen.
                rst.Open("select * from camaraIP where cuenta_mst = '" & Replace(Label2.Text, "'", "''") & "'and id = '" & Replace(ListView1.FocusedItem.Text, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If Not rst.EOF Then

                    Dim navegador As String = ""

                    If Not IsDBNull(rst("chrome").Value) AndAlso rst("chrome").Value.ToString = "True" Then navegador = "chome"
                    If Not IsDBNull(rst("vlc_player").Value) AndAlso rst("vlc_player").Value.ToString = "True" Then navegador = "vlc_player"
                    If navegador = "" Then navegador = "iexplorer"

                    Select Case navegador
                        Case "vlc_player"
                            direc_ip = rst("direccion_ip").Value.ToString
                            form_web2.cargar_web(direc_ip, Label2.Text, Label4.Text, rst("area").Value.ToString)
                            form_web2.Show()
                        Case "iexplorer"
                            If Not IsDBNull(rst("usuario").Value) Then
                                If rst("usuario").Value.ToString <> "" Then
                                    If Not IsDBNull(rst("password").Value) Then
                                        If rst("password").Value.ToString <> "" Then
                                            form_web1.cargar_web("http://" & rst("usuario").Value.ToString & ":" & rst("password").Value.ToString & "@" & rst("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst("area").Value.ToString)
                                            form_web1.Show()
                                            ' Otherwise the bare address below would replace the page with credentials.
                                            Exit Select
                                        Else
                                            form_web1.cargar_web(rst("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst("area").Value.ToString)
                                            form_web1.Show()
                                        End If
                                    End If
                                Else
                                    form_web1.cargar_web(rst("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst("area").Value.ToString)
                                    form_web1.Show()
                                End If

                            End If

                            form_web1.cargar_web(rst("direccion_ip").Value.ToString, Me.Label2.Text, Me.Label4.Text, rst("area").Value.ToString)
                            form_web1.Show()
                    End Select

                End If
                ' Only this local recordset is closed; rst_cam is left alone.
                rst.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Load fires when the form is first shown. If carga_IP already opened a viewer (frm_value_wb 1
    ''' or 2), this form closes itself and shows that viewer instead, so carga_IP must run before the
    ''' form is shown. Closed (not hidden), the next event gets a new list whose Load runs again.
    ''' </summary>
    Private Sub Frm_lst_IP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lengua.lgj_frm_lst_ip()

        ' Creates a fresh, unopened recordset, which FormClosed's State check will not try to
        ' close.
        rst_cam = New Recordset

        If frm_value_wb > 0 Then
            Me.Close()
            If frm_value_wb = 1 Then
                form_web1.Show()
            ElseIf frm_value_wb = 2 Then
                form_web2.Show()
            End If
        End If

    End Sub
End Class
