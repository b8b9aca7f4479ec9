''' <summary>
''' Builds a checklist of every client account for one guard route and keeps the route-assignment
''' table in the surveillance database in step with the checkboxes. carga_ruta_vig must run first:
''' it stores the route name and id that the check handler later uses, reads all accounts through
''' dbs, and for each one queries rutas_asigned_vig through dbs_vigilancia to set the initial tick.
''' When Frmmon.Label12 holds a positive number, lookups are limited to that station. ItemCheck then
''' inserts or deletes one row per toggle, and closing the form releases the account recordset.
''' </summary>
Public Class Frm_Ruta_Vig
    Dim nombre_ruta_vig As String
    Dim id_ruta_vig As String
    Dim rst_cli_route_vig As ADODB.Recordset
    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal; for example O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function texto_sql(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function
    Friend Sub carga_ruta_vig(ByVal nom_ruta As String, ByVal id_ruta As String)
        Try
            nombre_ruta_vig = nom_ruta
            id_ruta_vig = id_ruta
            Label2.Text = nombre_ruta_vig
            Label3.Text = id_ruta_vig
            ' Only the exact text "English" switches the labels; any other value keeps the
            ' designer's Spanish text.
            If idioma = "English" Then
                SalirToolStripMenuItem.Text = "Exit"
                Me.Text = "Client Routes"
                ListView1.Columns(0).Text = "Account"
                ListView1.Columns(1).Text = "Account Name"
                ListView1.Columns(2).Text = "Id"
            End If
            ListView1.Items.Clear()
            rst_cli_route_vig = New ADODB.Recordset
            ' Held in a field rather than a local so FormClosed can close it if loading stops
            ' partway.
            rst_cli_route_vig.Open("select cuenta, nombre from cliente", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Do While rst_cli_route_vig.EOF = False
                Dim rst_cli_check_vig As New ADODB.Recordset
                ' Val returns 0 for non-numeric text, so in that case the lookup matches account
                ' and route in any station.
                If Val(Frmmon.Label12.Text) > 0 Then
                    rst_cli_check_vig.Open("select cuenta_mst,id_ruta from rutas_asigned_vig where cuenta_mst = '" & texto_sql(rst_cli_route_vig.Fields("cuenta").Value.ToString) & "' and id_ruta = '" & texto_sql(id_ruta_vig) & "'  and estacion = '" & texto_sql(Frmmon.Label12.Text) & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockBatchOptimistic)
                Else
                    rst_cli_check_vig.Open("select cuenta_mst,id_ruta from rutas_asigned_vig where cuenta_mst = '" & texto_sql(rst_cli_route_vig.Fields("cuenta").Value.ToString) & "' and id_ruta = '" & texto_sql(id_ruta_vig) & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockBatchOptimistic)
                End If
                ' Both branches add the same account number and name; only the starting check
                ' state differs, taken from whether an assignment row exists.
                If rst_cli_check_vig.EOF = False Then
                    Dim item_c As ListViewItem = ListView1.Items.Add(rst_cli_route_vig.Fields("cuenta").Value.ToString)
                    item_c.SubItems.Add(1).Text = rst_cli_route_vig.Fields("nombre").Value.ToString
                    item_c.Checked = True
                Else
                    Dim iten_nc As ListViewItem = ListView1.Items.Add(rst_cli_route_vig.Fields("cuenta").Value.ToString)
                    iten_nc.SubItems.Add(1).Text = rst_cli_route_vig.Fields("nombre").Value.ToString
                    iten_nc.Checked = False
                End If
                ' Each lookup recordset is closed before moving on, so only one is open per
                ' account.
                rst_cli_check_vig.Close()
                rst_cli_check_vig = Nothing
                rst_cli_route_vig.MoveNext()
            Loop
        Catch ex As Exception
            Err.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub carga_lv_cli()

    End Sub

    ''' <summary>
    ''' ItemCheck is raised before the state changes, so Checked still holds the old value: False
    ''' means the box is being ticked and a row is inserted, True means it is being cleared and the
    ''' row is deleted.
    ''' </summary>
    Private Sub ListView1_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles ListView1.ItemCheck
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.Focus = True Then
                    If ListView1.Items(e.Index).Checked = False Then
                        Dim rst_cli_route_vig As New ADODB.Recordset
                        If Val(Frmmon.Label12.Text) > 0 Then
                            rst_cli_route_vig.Open("select cuenta_mst,id_ruta from rutas_asigned_vig where cuenta_mst = '" & texto_sql(ListView1.Items(e.Index).Text) & "' and id_ruta = '" & texto_sql(id_ruta_vig) & "'  and estacion = '" & texto_sql(Frmmon.Label12.Text) & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                        Else
                            rst_cli_route_vig.Open("select cuenta_mst,id_ruta from rutas_asigned_vig where cuenta_mst = '" & texto_sql(ListView1.Items(e.Index).Text) & "' and id_ruta = '" & texto_sql(id_ruta_vig) & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                        End If

                        ' Inserting only when no matching row exists keeps a repeated tick from
                        ' adding a duplicate; estacion is stored from the label text whether or
                        ' not it is positive.
                        If rst_cli_route_vig.EOF = True Then
                            dbs_vigilancia.Execute("insert into rutas_asigned_vig (cuenta_mst,id_ruta,nom_cuenta,estacion)values ('" & texto_sql(ListView1.Items(e.Index).Text) & "','" & texto_sql(id_ruta_vig) & "','" & texto_sql(ListView1.Items(e.Index).SubItems(1).Text) & "','" & texto_sql(Frmmon.Label12.Text) & "')")
                        End If
                        rst_cli_route_vig.Close()
                        rst_cli_route_vig = Nothing
                    ElseIf ListView1.Items(e.Index).Checked = True Then
                        ' The delete matches route and account only, not station, so it removes
                        ' that account's assignment for the route in every station.
                        dbs_vigilancia.Execute("delete from rutas_asigned_vig where id_ruta = '" & texto_sql(id_ruta_vig) & "' and cuenta_mst = '" & texto_sql(ListView1.Items(e.Index).Text) & "'")
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the account recordset only if its state is above adStateClosed, that is, still open.
    ''' </summary>
    Private Sub Frm_Ruta_Vig_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            If rst_cli_route_vig IsNot Nothing Then
                If rst_cli_route_vig.State > ADODB.ObjectStateEnum.adStateClosed Then
                    rst_cli_route_vig.Close()
                End If
                rst_cli_route_vig = Nothing
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
End Class
