Imports System.Math
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading.Thread
Imports System.Data.DataSet
Imports System.Data.Odbc
Imports System.Data.DataTable
Imports System.Management
Imports System.Windows.Forms

Partial Public Class frm_opclient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds four rows to rst_horario_rep for one account and partition, in a fixed order: first
    ''' opening, first closing, second opening, second closing. Each row holds one value per
    ''' weekday.
    ''' </summary>
    Private Sub agrega_horario_xls(ByVal cuenta_mst As String, ByVal num_part As String, ByVal rst_horario_rep As ADODB.Recordset, ByVal nom_cuenta As String, ByVal particion As String)
        Dim rsporg As New ADODB.Recordset
        Try
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = dbs
            cmd.CommandText = "select * from horario where cuenta_mst = ? and num_part = ?"
            ' A Nothing argument is bound as an empty string, so the parameter always has a value.
            cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(cuenta_mst, "")))
            cmd.Parameters.Append(cmd.CreateParameter("num_part", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(num_part, "")))
            ' 2 and 3 are the ADO values adOpenDynamic and adLockOptimistic.
            rsporg.Open(cmd, , 2, 3)
            ' Only the first matching schedule row is read, even if the query returns more. With
            ' no match, nothing is added to the report.
            If Not rsporg.EOF Then
                Try
                    ' The order of these four blocks sets the row order in the export. Changing it
                    ' moves the opening and closing lines in the sheet.
                    With rst_horario_rep
                        .AddNew()
                        .Fields("cuenta_mst").Value = cuenta_mst
                        .Fields("nom_cuenta").Value = valida_text_rep(nom_cuenta)
                        .Fields("num_part").Value = num_part
                        .Fields("particion").Value = particion
                        ' A null source column leaves the report column as AddNew left it, so a
                        ' day with no time set stays blank.
                        If Not IsDBNull(rsporg.Fields("lun_ap1").Value) Then
                            .Fields("lunes").Value = rsporg.Fields("lun_ap1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("mar_ap1").Value) Then
                            .Fields("martes").Value = rsporg.Fields("mar_ap1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("mie_ap1").Value) Then
                            .Fields("miercoles").Value = rsporg.Fields("mie_ap1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("jue_ap1").Value) Then
                            .Fields("jueves").Value = rsporg.Fields("jue_ap1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("vie_ap1").Value) Then
                            .Fields("viernes").Value = rsporg.Fields("vie_ap1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("sab_ap1").Value) Then
                            .Fields("sabado").Value = rsporg.Fields("sab_ap1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("dom_ap1").Value) Then
                            .Fields("domingo").Value = rsporg.Fields("dom_ap1").Value.ToString
                        End If
                        If Not IsDBNull(rsporg.Fields("activo1").Value) Then
                            .Fields("activo").Value = rsporg.Fields("activo1").Value.ToString
                        End If

                    End With
                    ' The closing rows set no "activo" value. Only the two opening rows carry it,
                    ' from activo1 and activo2.
                    With rst_horario_rep
                        .AddNew()
                        .Fields("cuenta_mst").Value = cuenta_mst
                        .Fields("nom_cuenta").Value = valida_text_rep(nom_cuenta)
                        .Fields("num_part").Value = num_part
                        .Fields("particion").Value = particion
                        If Not IsDBNull(rsporg.Fields("lun_ci1").Value) Then
                            .Fields("lunes").Value = rsporg.Fields("lun_ci1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("mar_ci1").Value) Then
                            .Fields("martes").Value = rsporg.Fields("mar_ci1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("mie_ci1").Value) Then
                            .Fields("miercoles").Value = rsporg.Fields("mie_ci1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("jue_ci1").Value) Then
                            .Fields("jueves").Value = rsporg.Fields("jue_ci1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("vie_ci1").Value) Then
                            .Fields("viernes").Value = rsporg.Fields("vie_ci1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("sab_ci1").Value) Then
                            .Fields("sabado").Value = rsporg.Fields("sab_ci1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("dom_ci1").Value) Then
                            .Fields("domingo").Value = rsporg.Fields("dom_ci1").Value.ToString
                        End If

                    End With
                    With rst_horario_rep
                        .AddNew()
                        .Fields("cuenta_mst").Value = cuenta_mst
                        .Fields("nom_cuenta").Value = valida_text_rep(nom_cuenta)
                        .Fields("num_part").Value = num_part
                        .Fields("particion").Value = particion

                        If Not IsDBNull(rsporg.Fields("lun_ap2").Value) Then
                            .Fields("lunes").Value = rsporg.Fields("lun_ap2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("mar_ap2").Value) Then
                            .Fields("martes").Value = rsporg.Fields("mar_ap2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("mie_ap2").Value) Then
                            .Fields("miercoles").Value = rsporg.Fields("mie_ap2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("jue_ap2").Value) Then
                            .Fields("jueves").Value = rsporg.Fields("jue_ap2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("vie_ap2").Value) Then
                            .Fields("viernes").Value = rsporg.Fields("vie_ap2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("sab_ap2").Value) Then
                            .Fields("sabado").Value = rsporg.Fields("sab_ap2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("dom_ap2").Value) Then
                            .Fields("domingo").Value = rsporg.Fields("dom_ap2").Value.ToString
                        End If
                        If Not IsDBNull(rsporg.Fields("activo2").Value) Then
                            .Fields("activo").Value = rsporg.Fields("activo2").Value.ToString
                        End If

                    End With
                    With rst_horario_rep
                        .AddNew()
                        .Fields("cuenta_mst").Value = cuenta_mst
                        .Fields("nom_cuenta").Value = valida_text_rep(nom_cuenta)
                        .Fields("num_part").Value = num_part
                        .Fields("particion").Value = particion

                        If Not IsDBNull(rsporg.Fields("lun_ci2").Value) Then
                            .Fields("lunes").Value = rsporg.Fields("lun_ci2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("mar_ci2").Value) Then
                            .Fields("martes").Value = rsporg.Fields("mar_ci2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("mie_ci2").Value) Then
                            .Fields("miercoles").Value = rsporg.Fields("mie_ci2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("jue_ci2").Value) Then
                            .Fields("jueves").Value = rsporg.Fields("jue_ci2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("vie_ci2").Value) Then
                            .Fields("viernes").Value = rsporg.Fields("vie_ci2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("sab_ci2").Value) Then
                            .Fields("sabado").Value = rsporg.Fields("sab_ci2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("dom_ci2").Value) Then
                            .Fields("domingo").Value = rsporg.Fields("dom_ci2").Value.ToString
                        End If

                    End With


                Catch ex As Exception
                    ' An error here stops the remaining blocks. Rows already added by AddNew stay
                    ' in rst_horario_rep, so the account can appear with fewer than four schedule
                    ' lines.
                    Err.Clear()
                End Try

            End If
            rsporg.Close()
            rsporg = Nothing

        Catch ex As Exception
            ' The error is cleared and not raised again, so the caller cannot tell a failed query
            ' from an account with no schedule.
            Err.Clear()
            If Not rsporg Is Nothing Then
                ' State 0 is the closed state. Any other value means the recordset was opened and
                ' must be closed before it is released.
                If rsporg.State > 0 Then
                    rsporg.Close()
                End If
                rsporg = Nothing
            End If

        End Try

    End Sub
    ''' <summary>
    ''' Adds one row to rst_user_rep for each user of the account and partition, in the order the
    ''' database returns them.
    ''' </summary>
    Private Sub agrega_usuario_xls(ByVal cuenta_mst As String, ByVal num_part As String, ByVal rst_user_rep As ADODB.Recordset, ByVal nom_cuenta As String, ByVal particion As String)
        Dim rsporg As New ADODB.Recordset
        Try
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = dbs
            cmd.CommandText = "select * from usuarios where cuenta_mst = ? and num_part = ?"
            cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(cuenta_mst, "")))
            cmd.Parameters.Append(cmd.CreateParameter("num_part", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(num_part, "")))
            rsporg.Open(cmd, , 2, 3)
            Do While Not rsporg.EOF
                Try
                    With rst_user_rep

                        .AddNew()
                        ' Account, name, partition and their labels come from each user row, not
                        ' from the arguments.
                        .Fields("cuenta_mst").Value = rsporg.Fields("cuenta_mst").Value.ToString
                        .Fields("nom_cuenta").Value = valida_text_rep(rsporg.Fields("nom_cuenta").Value.ToString)
                        .Fields("num_part").Value = rsporg.Fields("num_part").Value.ToString
                        .Fields("particion").Value = rsporg.Fields("particion").Value.ToString
                        .Fields("usr").Value = rsporg.Fields("usr").Value.ToString
                        ' "nombre" is not null-checked: DBNull.ToString gives an empty string, so
                        ' a missing name exports as blank.
                        .Fields("nom_usr").Value = valida_text_rep(rsporg.Fields("nombre").Value.ToString)


                        If Not IsDBNull(rsporg.Fields("direccion").Value) Then
                            .Fields("direccion_usr").Value = valida_text_rep(rsporg.Fields("direccion").Value.ToString)
                        End If

                        ' Phone numbers are copied as they are. Free-text fields such as name,
                        ' address and titles go through valida_text_rep first.
                        If Not IsDBNull(rsporg.Fields("telefono1").Value) Then
                            .Fields("telefono1_usr").Value = rsporg.Fields("telefono1").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("titulo1").Value) Then
                            .Fields("titulo1_usr").Value = valida_text_rep(rsporg.Fields("titulo1").Value.ToString)
                        End If

                        If Not IsDBNull(rsporg.Fields("telefono2").Value) Then
                            .Fields("telefono2_usr").Value = rsporg.Fields("telefono2").Value.ToString
                        End If

                        If Not IsDBNull(rsporg.Fields("titulo2").Value) Then
                            .Fields("titulo2_usr").Value = valida_text_rep(rsporg.Fields("titulo2").Value.ToString)
                        End If

                        If Not IsDBNull(rsporg.Fields("cargo").Value) Then
                            .Fields("cargo").Value = rsporg.Fields("cargo").Value.ToString
                        End If

                    End With


                Catch ex As Exception
                    ' A failing user row is skipped and the rest are still exported. The row may
                    ' already have been started by AddNew with only some columns set.
                    Err.Clear()

                End Try

                ' MoveNext sits outside the inner Try so the loop always advances. Inside it, an
                ' error before the call would repeat the same row forever.
                rsporg.MoveNext()
            Loop
            rsporg.Close()
            rsporg = Nothing

        Catch ex As Exception
            Err.Clear()
            If Not rsporg Is Nothing Then
                If rsporg.State > 0 Then
                    rsporg.Close()
                End If
                rsporg = Nothing
            End If

        End Try

    End Sub
    ''' <summary>
    ''' Adds one row to rst_zone_rep for each zone of the account and partition, taking account and
    ''' partition values from each zone row.
    ''' </summary>
    Private Sub agrega_zone_rep_xls(ByVal cuenta_mst As String, ByVal num_part As String, ByVal rst_zone_rep As ADODB.Recordset, ByVal nom_cuenta As String, ByVal particion As String)
        Dim rsporg As New ADODB.Recordset
        Try

            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = dbs
            cmd.CommandText = "select * from zonas where cuenta_mst = ? and num_part = ?"
            cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(cuenta_mst, "")))
            cmd.Parameters.Append(cmd.CreateParameter("num_part", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(num_part, "")))
            rsporg.Open(cmd, , 2, 3)
            Do While Not rsporg.EOF
                Try
                    With rst_zone_rep

                        .AddNew()
                        .Fields("cuenta_mst").Value = rsporg.Fields("cuenta_mst").Value.ToString
                        .Fields("nom_cuenta").Value = valida_text_rep(rsporg.Fields("nom_cuenta").Value.ToString)
                        .Fields("num_part").Value = rsporg.Fields("num_part").Value.ToString
                        .Fields("particion").Value = rsporg.Fields("particion").Value.ToString
                        .Fields("zona").Value = rsporg.Fields("zona").Value.ToString
                        ' The description goes through valida_text_rep like the other free-text
                        ' fields. The zone number is copied as it is.
                        .Fields("descripcion_zn").Value = valida_text_rep(rsporg.Fields("descripcion").Value.ToString)

                    End With

                Catch ex As Exception
                    Err.Clear()

                End Try

                ' As with users, MoveNext runs even when the row above fails, so one bad zone does
                ' not stop the export.
                rsporg.MoveNext()
            Loop
            rsporg.Close()
            rsporg = Nothing

        Catch ex As Exception
            ' Any query or open error ends the zone export quietly. Rows added before the error
            ' stay in rst_zone_rep.
            Err.Clear()
            If Not rsporg Is Nothing Then
                If rsporg.State > 0 Then
                    rsporg.Close()
                End If
                rsporg = Nothing
            End If

        End Try

    End Sub

End Class
