Namespace delegates_agrega_lv.agrega_lv

Public Module agrega_lv
    Private rst_99 As ADODB.Recordset
    Public Sub apendtext(ByVal form As Form, ByVal lv1 As ListView, ByVal estacion As String, ByVal ver_estaciones As Integer)
        Dim rst_99 As ADODB.Recordset
        Dim cnn_99 As ADODB.Connection
        Try

            If form Is Nothing = True Then
                Exit Sub
            End If
            If form.IsDisposed Then
                Exit Sub
            End If
            If lv1 Is Nothing = True Then
                Exit Sub
            End If
            If lv1.IsDisposed = True Then
                Exit Sub
            End If
            If form.InvokeRequired Then
                Dim d As New DELappendText(AddressOf apendtext) ' se puede mandar por parametros cualquier variable
                form.Invoke(d, New Object() {form, lv1, estacion, ver_estaciones})
            Else
                Try

                    Dim indice As String

                    cnn_99 = New ADODB.Connection

                    If carga_db(cnn_99, "tellatra") = True Then
                        rst_99 = New ADODB.Recordset

                        If filtrar_evento <> "" Then

                            Dim cmd_99 As New ADODB.Command
                            cmd_99.ActiveConnection = cnn_99
                            cmd_99.CommandText = "select * from temporales where tipo = ? and color = ? ORDER BY prioridad ASC, fecha,hora desc limit 0,300"
                            cmd_99.Parameters.Append(cmd_99.CreateParameter("tipo", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, filtrar_evento))
                            cmd_99.Parameters.Append(cmd_99.CreateParameter("color", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, estacion))
                            rst_99.Open(cmd_99, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                        Else
                            If omitir_evento <> "" Then

                                Dim cmd_99 As New ADODB.Command
                                cmd_99.ActiveConnection = cnn_99
                                cmd_99.CommandText = "select * from temporales where tipo != ? and color = ? ORDER BY prioridad ASC, fecha,hora desc limit 0,300"
                                cmd_99.Parameters.Append(cmd_99.CreateParameter("tipo", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, omitir_evento))
                                cmd_99.Parameters.Append(cmd_99.CreateParameter("color", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, estacion))
                                rst_99.Open(cmd_99, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            ElseIf Val(estacion) > 0 Then

                                Dim cmd_99 As New ADODB.Command
                                cmd_99.ActiveConnection = cnn_99
                                cmd_99.CommandText = "select * from temporales where color = ? ORDER BY prioridad ASC, fecha,hora desc limit 0,300"
                                cmd_99.Parameters.Append(cmd_99.CreateParameter("color", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, estacion))
                                rst_99.Open(cmd_99, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            Else
                                rst_99.Open("select * from temporales ORDER BY prioridad ASC limit 0,300", cnn_99, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            End If
                        End If
                        Do While rst_99.EOF = False
                            indice = rst_99.Fields("indice").Value.ToString
                            If var_estacion = "0" AndAlso ver_estaciones = 0 Then
                                Dim numero_est As String = rst_99.Fields("Color").Value.ToString
                                If Val(numero_est) <> 0 Then
                                    GoTo salta_grid
                                End If
                            End If
                            If lv1.Items.Count > 0 Then
                                If lv1.Items.Count > 300 Then
                                    rst_99.Close()
                                    rst_99 = Nothing
                                    cnn_99.Close()
                                    cnn_99 = Nothing
                                    Exit Sub
                                Else
                                    ' Listed already when an item holds this indice in column 9; text
                                    ' in another column that starts with it does not count.
                                    If lv1.Items.Cast(Of ListViewItem)().Any(Function(x) x.SubItems(9).Text = indice) Then
                                        GoTo salta_grid
                                    End If
                                End If
                            End If
                            If IsDBNull(rst_99.Fields("hora").Value) = False Then
                                If IsDBNull(rst_99.Fields("cuenta_mst").Value) = False Then
                                    If IsDBNull(rst_99.Fields("nom_cuenta").Value) = False Then
                                        If IsDBNull(rst_99.Fields("particion").Value) = False Then
                                            If IsDBNull(rst_99.Fields("num_part").Value) = False Then
                                                If IsDBNull(rst_99.Fields("prioridad").Value) = False Then
                                                    If IsDBNull(rst_99.Fields("codigo").Value) = False Then
                                                        If IsDBNull(rst_99.Fields("tipo").Value) = False Then
                                                            If IsDBNull(rst_99.Fields("descripcion").Value) = False Then
                                                                If IsDBNull(rst_99.Fields("receptor").Value) = False Then
                                                                    If IsDBNull(rst_99.Fields("linea").Value) = False Then
                                                                        If IsDBNull(rst_99.Fields("indice").Value) = False Then
                                                                            Try


                                                                                tipo_prio1(Date.Parse(rst_99.Fields("hora").Value.ToString), rst_99.Fields("cuenta_mst").Value.ToString, rst_99.Fields("nom_cuenta").Value.ToString, rst_99.Fields("particion").Value.ToString, rst_99.Fields("num_part").Value.ToString, rst_99.Fields("prioridad").Value.ToString, rst_99.Fields("codigo").Value.ToString, rst_99.Fields("tipo").Value.ToString, rst_99.Fields("descripcion").Value.ToString, rst_99.Fields("indice").Value.ToString, lv1, rst_99.Fields("receptor").Value.ToString, rst_99.Fields("linea").Value.ToString)

                                                                            Catch ex As Exception
                                                                                Err.Clear()
                                                                            End Try
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
salta_grid:
                            rst_99.MoveNext()
                        Loop
                        rst_99.Close()
                        rst_99 = Nothing
                    End If
                    cnn_99.Close()
                    cnn_99 = Nothing
                Catch ex As Exception
                    Err.Clear()

                    If rst_99 IsNot Nothing Then
                        If rst_99.State > 0 Then
                            rst_99.Close()
                        End If
                        rst_99 = Nothing
                    End If
                    If cnn_99 IsNot Nothing Then
                        If cnn_99.State > 0 Then
                            cnn_99.Close()
                        End If
                        cnn_99 = Nothing
                    End If
                End Try
            End If


        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub


    Private Function tipo_prio1(ByVal hora As Date, ByVal cuenta_mst As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal num_part As String, ByVal prioridad As Integer, ByVal codigo As String, ByVal tipo As String, ByVal descripcion As String, ByVal indice As Long, ByVal lv1 As ListView, ByVal receptor As String, ByVal linea As String) As Boolean
        Try
            Dim acolor As Color = Color.AliceBlue
            Dim bcolor As Color
            Select Case True
                Case prioridad = 1
                    bcolor = Color.Red
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                        .SubItems.Add(11).Text = linea
                        .ForeColor = bcolor
                        .BackColor = acolor
                    End With
                Case prioridad = 2
                    bcolor = Color.Green
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                        .SubItems.Add(11).Text = linea
                        .ForeColor = bcolor
                        .BackColor = acolor
                    End With
                Case prioridad = 3
                    bcolor = Color.IndianRed
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                        .SubItems.Add(11).Text = linea
                        .ForeColor = bcolor
                        .BackColor = acolor
                    End With
                Case prioridad = 4
                    bcolor = Color.Blue
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                        .SubItems.Add(11).Text = linea
                        .ForeColor = bcolor
                        .BackColor = acolor
                    End With
                Case prioridad = 5
                    bcolor = Color.SlateBlue
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                        .SubItems.Add(11).Text = linea
                        .ForeColor = bcolor
                        .BackColor = acolor
                    End With
                Case prioridad = 6
                    bcolor = Color.DarkViolet
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                        .SubItems.Add(11).Text = linea
                        .ForeColor = bcolor
                        .BackColor = acolor
                    End With
                Case prioridad = 7
                    bcolor = Color.OliveDrab
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                        .SubItems.Add(11).Text = linea
                        .ForeColor = bcolor
                        .BackColor = acolor
                    End With
                Case prioridad = 8
                    bcolor = Color.DarkGoldenrod
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                        .SubItems.Add(11).Text = linea
                        .ForeColor = bcolor
                        .BackColor = acolor
                    End With
                Case prioridad = 9
                    bcolor = Color.Gray
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                        .SubItems.Add(11).Text = linea
                        .ForeColor = bcolor
                        .BackColor = acolor
                    End With
                Case prioridad = 0
                    acolor = Color.Black
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                        .SubItems.Add(11).Text = linea
                        .BackColor = acolor
                    End With
            End Select

        Catch ex As Exception
            Err.Clear()
        End Try
    End Function


    Private Delegate Sub DELappendText(ByVal form As Form, ByVal lv1 As ListView, ByVal estacion As String, ByVal ver_estaciones As Integer)
End Module

End Namespace
