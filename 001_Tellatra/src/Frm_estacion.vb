Imports ADODB
Public Class Frm_estacion
    Private cuenta_tmp As String
    ''' <summary>
    ''' Copies the account from frm_client.Label1 into Label10, and every query and delete below
    ''' filters on Label10, so frm_client must be showing an account before this form loads. The
    ''' combo gets a blank first entry followed by "1" to "9999", so index 0 means no number is
    ''' chosen.
    ''' </summary>
    Private Sub Frm_estacion_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            Label10.Text = frm_client.Label1.Text
            Label9.Text = frm_client.TextBox1.Text
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("")
            For nro = 1 To 9999
                ComboBox2.Items.Add(CStr(nro))
            Next

            Call actualiza_lv1()

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds ListView1 from the estaciones_cli rows for the account in Label10, highest number
    ''' first. On any error the exception is dropped with no message, and the list keeps whatever
    ''' rows were added before it.
    ''' </summary>
    Private Sub actualiza_lv1()
        Dim rs As Recordset

        Try
            ListView1.Items.Clear()

            rs = New Recordset
            ' Doubling single quotes keeps an account text such as A'1 inside the SQL literal as
            ' A''1.
            rs.Open("select * from estaciones_cli where cuenta_mst = '" & Replace(Label10.Text, "'", "''") & "' order by numero desc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            While Not rs.EOF


                ' SubItems.Add(1) creates the Número cell, and its text is then replaced by the
                ' number, so a row with id 7 and numero 25 shows as "7" and "25".
                ListView1.Items.Add(rs.Fields("id").Value.ToString).SubItems.Add(1).Text _
                    = rs.Fields("numero").Value.ToString()

                rs.MoveNext()
            End While
            ' A State above zero means the recordset is still open, so Close is called only then.
            If Not rs Is Nothing Then
                If rs.State > 0 Then rs.Close()
                rs = Nothing
            End If

        Catch ex As Exception
            Err.Clear()
            If Not rs Is Nothing Then
                If rs.State > 0 Then rs.Close()
                rs = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the chosen number only when no row with the same account and number exists. After an
    ''' insert the list is reloaded before the audit entry is written.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim rs As Recordset = Nothing
        Try
            ' The blank first combo entry gives an empty Text, which is rejected with the message
            ' below.
            If Not ComboBox2.Text = "" Then
                rs = New Recordset
                rs.Open("select * from estaciones_cli where cuenta_mst = '" & Replace(Label10.Text, "'", "''") & "' and numero = '" & Replace(ComboBox2.Text, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)


                If Not rs.EOF Then
                    If idioma = "English" Then
                        MsgBox("Number is already exists")
                    Else
                        MsgBox("El número ya existe")
                    End If
                Else

                    ' Only the account and the number are written; the row id is not supplied here
                    ' and reaches the list through actualiza_lv1.
                    dbs.Execute("insert into estaciones_cli (cuenta_mst,numero) values ('" & Replace(Label10.Text, "'", "''") & "','" & Replace(ComboBox2.Text, "'", "''") & "')")

                    Call actualiza_lv1()
                    If idioma = "English" Then
                        Call hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "STATION NUMBER ADD ", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    Else
                        Call hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "AGREGA NUMERO ESTACION", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    End If

                    ' With a DropDownList combo this selects the blank entry again, so a second
                    ' click without a new choice is rejected.
                    ComboBox2.Text = ""


                End If
                If Not rs Is Nothing Then
                    If rs.State > 0 Then rs.Close()
                    rs = Nothing
                End If
            Else
                If idioma = "English" Then
                    MsgBox("Select Number List")
                Else
                    MsgBox("Elija un número de la Lista")
                End If

            End If


        Catch ex As Exception
            Err.Clear()
            If Not rs Is Nothing Then
                If rs.State > 0 Then rs.Close()
                rs = Nothing
            End If
            MsgBox(ex.Message)
        End Try
    End Sub

   
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Try

            ' A selection is required because the delete below reads FocusedItem.Text, the Id
            ' column of the focused row.
            If ListView1.Items.Count > 0 AndAlso ListView1.SelectedItems.Count > 0 Then
                Dim msgb As String = ""

                If idioma = "English" Then
                    msgb = MsgBox("Want to Delete the Record?", MsgBoxStyle.YesNo, "Remove")
                Else
                    msgb = MsgBox("Desea Eliminar el Registro?", MsgBoxStyle.YesNo, "Eliminar")

                End If
                If msgb = vbYes Then
                    ' The delete matches the account as well as the id, so an id that belongs to
                    ' another account removes nothing.
                    dbs.Execute("DELETE from estaciones_cli where cuenta_mst = '" & Replace(Label10.Text, "'", "''") & "' and id = '" & Replace(ListView1.FocusedItem.Text, "'", "''") & "'")

                    Call actualiza_lv1()
                    If idioma = "English" Then
                        Call hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "REMOVE STATION NUMBER", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    Else
                        Call hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "ELIMINA NUMERO ESTACION", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                    End If
                    

                    ComboBox2.Text = ""

                    
                End If


            End If


        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
   
    ''' <summary>
    ''' The designer turns ControlBox off, so this menu item is the form's own close command.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

End Class
