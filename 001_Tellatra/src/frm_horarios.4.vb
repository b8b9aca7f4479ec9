' Provides the schedule form's menu actions for copying a schedule from another account and
' partition and for opening the apply-schedules dialog. Copying prompts for both keys in English
' or Spanish according to idioma, checks their lengths, queries the horario table through the
' shared dbs connection, and passes the open recordset to leer_horario. Applying first asks
' control_state for approval and only then prepares and shows frm_aplicar_horarios modally.
Imports Tellatra.Module1
Imports ADODB
Partial Public Class frm_horarios
    Inherits System.Windows.Forms.Form

    Private Sub DateTimePicker8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker8.ValueChanged

    End Sub

    Private Sub DateTimePicker13_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker13.ValueChanged

    End Sub

    Private Sub DateTimePicker15_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker15.ValueChanged

    End Sub

    Private Sub DateTimePicker28_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker28.ValueChanged

    End Sub

    Private Sub DateTimePicker34_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker34.ValueChanged

    End Sub

    Private Sub CopiarHorariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiarHorariosToolStripMenuItem.Click
        ' Declared outside the Try so the Catch block can still close it if a later step fails.
        Dim rstCopy As New ADODB.Recordset
        Dim Acount As String
        Dim Partition As String
        Try
            If idioma = "English" Then
                Acount = UCase(InputBox("Enter Account Number", "Enter Account", ""))
            Else
                Acount = UCase(InputBox("Ingrese el número de Cuenta", "Ingrese Cuenta", ""))
            End If
            ' InputBox returns an empty string on Cancel as well, so cancelling also ends up here
            ' and nothing is queried.
            If Acount = "" Then
                If idioma = "English" Then
                    MsgBox("Enter Acount Number to be Copy", vbCritical, "Error")
                Else
                    MsgBox("Debe Ingresar el número de Cuenta a Copiar", vbCritical, "Error")
                End If

            ElseIf Len(Acount) <> 4 Then
                If idioma = "English" Then
                    MsgBox("Account Number must have 4 Digits", vbCritical, "Error")
                Else
                    MsgBox("El Número de Cuenta debe tener 4 Digitos", vbCritical, "Error")
                End If
            Else
                ' The partition prompt appears only after an account of exactly four characters.
                ' Only length is checked, so "AB12" would pass.
                If idioma = "English" Then
                    Partition = UCase(InputBox("Enter Partition Number", "Enter Partition", ""))
                Else
                    Partition = UCase(InputBox("Ingrese el Número de Partición", "Ingrese Partición", ""))
                End If

                ' The partition needs exactly three characters, which matches the size given to
                ' its query parameter.
                If Partition = "" Then
                    If idioma = "English" Then
                        MsgBox("Enter Partition Numer to be Copy", vbCritical, "Error")
                    Else
                        MsgBox("Debe Ingresar el Número de Partición a Copiar", vbCritical, "Error")
                    End If
                ElseIf Len(Partition) <> 3 Then
                    If idioma = "English" Then
                        MsgBox("Partition Number must have 3 Digits", vbCritical, "Error")
                    Else
                        MsgBox("El Número de Partición debe tener 3 Digitos", vbCritical, "Error")
                    End If
                Else
                    Dim cmdCopy As New ADODB.Command
                    cmdCopy.ActiveConnection = dbs
                    ' ADODB binds "?" placeholders by position, so the parameters must be appended
                    ' in the same order as the placeholders (account, then partition).
                    cmdCopy.CommandText = "select * from horario where cuenta_mst = ? and num_part = ?"
                    cmdCopy.Parameters.Append(cmdCopy.CreateParameter("cuenta_mst", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 4, Acount))
                    cmdCopy.Parameters.Append(cmdCopy.CreateParameter("num_part", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 3, Partition))
                    rstCopy.Open(cmdCopy, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    ' If no row matches, the form is left unchanged and no message is shown. The
                    ' recordset is still closed below.
                    If Not rstCopy.EOF Then
                        ' The recordset is positioned on its first matching row when handed over.
                        leer_horario(rstCopy)
                        If idioma = "English" Then
                            MsgBox("Copied Schedule", vbExclamation, "Copied")
                        Else
                            MsgBox("Horario Copiado", vbExclamation, "Copiado")
                        End If
                    End If
                    rstCopy.Close()
                    rstCopy = Nothing
                End If
            End If
        Catch ex As Exception
            ' The State check keeps Close from being called on a recordset that never opened, for
            ' example when Open itself threw.
            If rstCopy IsNot Nothing AndAlso rstCopy.State <> ObjectStateEnum.adStateClosed Then rstCopy.Close()
            rstCopy = Nothing
            ' This resets the legacy Err object so no stale error remains after the exception is
            ' reported.
            Err.Clear()
            MsgBox(ex.Message, vbCritical, "Error")
        End Try

    End Sub

    Private Sub AplicarHorariosAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AplicarHorariosAToolStripMenuItem.Click
        Dim valor As Boolean
        ' Only a True result from control_state lets the dialog open. Otherwise the user gets an
        ' assignment error.
        valor = control_state()
        If valor = True Then
            ' Loading the "horarios" event happens before ShowDialog, so the dialog is set up
            ' before it appears. ShowDialog then blocks until the dialog closes.
            frm_aplicar_horarios.cargar_evento("horarios")
            frm_aplicar_horarios.TopLevel = True
            frm_aplicar_horarios.ShowDialog()
        Else
            If idioma = "English" Then
                MsgBox("Error Assigned Schedule", vbCritical, "Schedule Error")
            Else
                MsgBox("Error en la Asignación de Horario", vbCritical, "Error de Horario")
            End If

        End If
    End Sub

End Class
