Imports ADODB

''' <summary>
''' Lists up to 1000 stored photos for one account and partition and shows any one of them on
''' request. The caller runs carga_ip, which checks through base_ver that the images_log schema
''' exists, opens conn_1 with carga_db, fills ListView1 with the highest ids first, closes every
''' recordset and the connection, and only then opens the form modally. Clicking a row downloads
''' that row's file from host_est on port 8031 using the location column. Messages follow idioma,
''' and text setup comes from lengua both before loading and at form Load.
''' </summary>
Public Class frm_cam_list
    Dim lengua As New lenguaje
    Public Sub carga_ip(ByVal cuenta_mst As String, num_part As String, nom_cuenta As String)
        ' Val reads leading digits and gives 0 for text with none, so "2x" becomes partition 2 and
        ' "abc" becomes partition 0, with no error.
        Dim num_part_t As Integer = Val(num_part)
        Dim tabla As Recordset
        Dim tabla1 As Recordset
        Dim conn_1 As Connection
        Try
            lengua.lgj_frm_img_list()
            Label1.Text = cuenta_mst
            Label2.Text = nom_cuenta
            Try
                conn_1 = New Connection
                tabla = New Recordset
                tabla.Open("select schema_name from schemata WHERE schema_name = 'images_log'", base_ver)
                If Not tabla.EOF Then
                    If carga_db(conn_1, "images_log") Then
                    End If
                Else
                    ' Any idioma other than "English" gets the Spanish message.
                    If idioma = "English" Then
                        MsgBox("There are no Client Entered Photos", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("No Existen Fotos Ingresadas del Cliente", MsgBoxStyle.Exclamation)
                    End If
                    ' With no schema the connection is dropped here, but control still goes on to
                    ' the Existe check below.
                    If conn_1 IsNot Nothing Then
                        If conn_1.State > 0 Then
                            conn_1.Close()
                        End If
                        conn_1 = Nothing
                    End If
                End If
                tabla.Close()
                tabla = Nothing
                ' The list is filled and the form shown only when Existe returns True; otherwise
                ' carga_ip returns without showing anything.
                If Existe("images_hst", "images_log") Then
                    Cursor = Cursors.WaitCursor
                    ListView1.Items.Clear()
                    tabla1 = New Recordset
                    Dim cmd As New Command
                    cmd.ActiveConnection = conn_1
                    ' The account goes in through the ? parameter; the partition is the Integer
                    ' from Val, so only digits are concatenated.
                    cmd.CommandText = "select * from images_hst where cuenta_mst = ? and num_part = " & num_part_t & " order by id desc limit 1000"
                    ' Size is kept at least 1 so that an empty or Nothing account still makes a
                    ' valid varchar parameter: Nothing gives length 0, size 1 and value "".
                    cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(cuenta_mst)), If(cuenta_mst, "")))
                    ' In ADO, 2 is adOpenDynamic and 3 is adLockOptimistic.
                    tabla1.Open(cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    While (Not tabla1.EOF)
                        ' Columns go fecha, hora, file_ubic, id, matching ColumnHeader1 to 4; the
                        ' numbers passed to SubItems.Add are only starting text, replaced on the
                        ' next line.
                        With ListView1.Items.Add(tabla1.Fields("fecha").Value.ToString)
                            With .SubItems.Add(1)
                                .Text = tabla1.Fields("hora").Value.ToString
                            End With
                            With .SubItems.Add(2)
                                .Text = tabla1.Fields("file_ubic").Value.ToString
                            End With
                            With .SubItems.Add(3)
                                .Text = tabla1.Fields("id").Value.ToString
                            End With
                        End With
                        tabla1.MoveNext()
                    End While
                    If tabla1 IsNot Nothing Then
                        If tabla1.State > 0 Then
                            tabla1.Close()
                        End If
                        tabla1 = Nothing
                    End If
                    If conn_1 IsNot Nothing Then
                        If conn_1.State > 0 Then
                            conn_1.Close()
                        End If
                        conn_1 = Nothing
                    End If
                    Cursor = Cursors.Default
                    ' This blocks until Salir closes the form, so carga_ip returns only after the
                    ' user leaves.
                    Me.ShowDialog()
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                If tabla IsNot Nothing Then
                    If tabla.State > 0 Then
                        tabla.Close()
                    End If
                    tabla = Nothing
                End If
                If tabla1 IsNot Nothing Then
                    If tabla1.State > 0 Then
                        tabla1.Close()
                    End If
                    tabla1 = Nothing
                End If
                If conn_1 IsNot Nothing Then
                    If conn_1.State > 0 Then
                        conn_1.Close()
                    End If
                    conn_1 = Nothing
                End If
                ' The Err object is reset so that no leftover error state outlives the handler.
                Err.Clear()
                Cursor = Cursors.Default
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
            If tabla IsNot Nothing Then
                If tabla.State > 0 Then
                    tabla.Close()
                End If
                tabla = Nothing
            End If
            If tabla1 IsNot Nothing Then
                If tabla1.State > 0 Then
                    tabla1.Close()
                End If
                tabla1 = Nothing
            End If
            If conn_1 IsNot Nothing Then
                If conn_1.State > 0 Then
                    conn_1.Close()
                End If
                conn_1 = Nothing
            End If
            Err.Clear()
        End Try
    End Sub

    Private Sub frm_cam_list_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This runs when ShowDialog opens the form, after the list is already filled.
        lengua.lgj_frm_lst_ip()
    End Sub

    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        Try
            ' The row comes from FocusedItem; its SubItems(2) holds file_ubic.
            If ListView1.Items.Count > 0 AndAlso ListView1.SelectedItems.Count > 0 Then
                PictureBox1.Image = Nothing
                PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                PictureBox1.Load("http://" & host_est & ":8031/images/" & ListView1.FocusedItem.SubItems(2).Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        ' Closing ends the ShowDialog call in carga_ip.
        Me.Close()
    End Sub
End Class
