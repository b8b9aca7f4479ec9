''' <summary>
''' Shows every partition, or only those whose client account belongs to the current station, as a
''' checklist for one route and keeps table rutas_asigned in step with the checkmarks. cargar_evento
''' must be called first: it stores the route id and name in Label1 and Label2 and fills ListView1,
''' checking each partition already assigned to that route. ListView1_ItemCheck then inserts or
''' deletes the matching rutas_asigned row as the user toggles an item, reading the same labels and
''' the item's columns. Both use the shared connection dbs, and rst_part stays open until the form
''' closes.
''' </summary>
Public Class frm_aplicar_rutas

    Private rst_part As ADODB.Recordset
    Dim lengua As New lenguaje
    Dim evento_local As String = ""

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. O'Brien
    ''' becomes O''Brien.
    ''' </summary>
    Private Function txt_sql(valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frm_aplicar_rutas_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closes the recordset only if its state has the open bit set, so a form closed before
        ' loading, or after a failed open, does not fail here.
        If rst_part IsNot Nothing AndAlso (rst_part.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then
            rst_part.Close()
        End If
        rst_part = Nothing
    End Sub
    ''' <summary>
    ''' Label1 and Label2 keep the route id and name for the later inserts and deletes in
    ''' ListView1_ItemCheck.
    ''' </summary>
    Friend Sub cargar_evento(id_disp As String, nombre As String)
        Try
            lengua.lgj_frm_aplica_rutas()
            Label1.Text = id_disp
            Label2.Text = nombre
            If (idioma = "English") Then
                SalirToolStripMenuItem.Text = "Exit"
                Me.Text = "Client Routes"
                ListView1.Columns(0).Text = "Account"
                ListView1.Columns(1).Text = "Account Name"
                ListView1.Columns(2).Text = "Part Number"
                ListView1.Columns(3).Text = "Partition Name"
            End If
            ListView1.Items.Clear()
            rst_part = New ADODB.Recordset
            ' A positive station number limits the list to partitions whose master account is a
            ' client of that station; zero or less lists all partitions.
            If (var_estacion > 0) Then
                rst_part.Open("select particiones.num_part, particiones.particion, particiones.cuenta_mst, particiones.nom_cuenta, cliente.cuenta, cliente.estacion from particiones INNER JOIN cliente on particiones.cuenta_mst = cliente.cuenta and cliente.estacion=" & var_estacion & "  order by cuenta_mst asc", dbs, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                rst_part.Open("select num_part, particion, cuenta_mst, nom_cuenta from particiones  order by cuenta_mst asc", dbs, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            Do Until rst_part.EOF
                Dim rst_rutas_particiones As New ADODB.Recordset
                ' One query per partition checks whether this route already has a row for that
                ' account and partition number.
                rst_rutas_particiones.Open("select cuenta_mst,num_part,id_ruta from rutas_asigned where id_ruta = '" & txt_sql(Label1.Text) & "' and cuenta_mst = '" & txt_sql(rst_part.Fields("cuenta_mst").Value.ToString) & "' and num_part = '" & txt_sql(rst_part.Fields("num_part").Value.ToString) & "'", dbs, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                If (Not rst_rutas_particiones.EOF()) Then
                    Dim lst As ListViewItem = ListView1.Items.Add(rst_part.Fields("cuenta_mst").Value.ToString)
                    lst.SubItems.Add(1).Text = rst_part.Fields("nom_cuenta").Value.ToString
                    lst.SubItems.Add(2).Text = rst_part.Fields("num_part").Value.ToString
                    lst.SubItems.Add(3).Text = rst_part.Fields("particion").Value.ToString
                    ' Setting Checked raises ItemCheck too; there the row is found, so no
                    ' duplicate is inserted.
                    lst.Checked = True
                Else
                    Dim lst As ListViewItem = ListView1.Items.Add(rst_part.Fields("cuenta_mst").Value.ToString)
                    lst.SubItems.Add(1).Text = rst_part.Fields("nom_cuenta").Value.ToString
                    lst.SubItems.Add(2).Text = rst_part.Fields("num_part").Value.ToString
                    lst.SubItems.Add(3).Text = rst_part.Fields("particion").Value.ToString

                End If
                rst_rutas_particiones.Close()
                rst_rutas_particiones = Nothing
                rst_part.MoveNext()
            Loop


        Catch ex As Exception
            Err.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' ItemCheck fires before Checked changes, so Checked still shows the old state: an unchecked
    ''' item is being checked and a checked item is being unchecked.
    ''' </summary>
    Private Sub ListView1_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView1.ItemCheck
        Try
            If (ListView1.Items.Count > 0) Then
                ' Database changes happen only when ListView1 can take the input focus.
                If (ListView1.Focus() = True) Then
                    If ListView1.Items(e.Index).Checked = False Then
                        Dim rst As ADODB.Recordset = New ADODB.Recordset
                        rst.Open("select cuenta_mst,num_part,id_ruta from rutas_asigned where cuenta_mst = '" & txt_sql(ListView1.Items(e.Index).Text) & "' and num_part = '" & txt_sql(ListView1.Items(e.Index).SubItems.Item(2).Text) & "' and id_ruta = '" & txt_sql(Label1.Text) & "'", dbs, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                        ' Inserts only when no row exists, so the same account, partition and
                        ' route are never added twice.
                        If (rst.EOF) Then
                            ' Columns 1 to 3 supply account name, partition number and partition
                            ' name; Label2 supplies the route name.
                            dbs.Execute("insert into rutas_asigned (cuenta_mst,num_part,id_ruta,nm_ruta,nom_cuenta,particion)values ('" & txt_sql(ListView1.Items(e.Index).Text) & "','" & txt_sql(ListView1.Items(e.Index).SubItems.Item(2).Text) & "','" & txt_sql(Label1.Text) & "','" & txt_sql(Label2.Text) & "','" & txt_sql(ListView1.Items(e.Index).SubItems.Item(1).Text) & "','" & txt_sql(ListView1.Items(e.Index).SubItems.Item(3).Text) & "')")
                        End If

                        rst.Close()
                        rst = Nothing
                    ElseIf (ListView1.Items(e.Index).Checked = True) Then
                        ' Unchecking removes the row by route id, account and partition number.
                        dbs.Execute("delete from rutas_asigned where id_ruta = '" & txt_sql(Label1.Text) & "' and cuenta_mst = '" & txt_sql(ListView1.Items(e.Index).Text) & "' and num_part = '" & txt_sql(ListView1.Items(e.Index).SubItems.Item(2).Text) & "'")
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
End Class
