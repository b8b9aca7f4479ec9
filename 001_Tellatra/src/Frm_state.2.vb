' Shows records in ListView1 and lets the user look up the partition row behind an entry. Timer1
' ticks and each change of CheckBox1, CheckBox2 or CheckBox3 call act_lv1, so the list is rebuilt
' periodically and whenever a checkbox flips. A double-click queries particiones by the account
' and partition shown in sub-items 1 and 2 and passes the result to frm_dat_ev.historia before
' opening that form modally. A right-click queries particiones by the numeric id in the item's
' first column and shows the account and partition as two context-menu entries. Both lookups run
' on the shared connection dbs, and the double-click picks its fallback text from idioma.
Partial Public Class Frm_state
    Inherits System.Windows.Forms.Form

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        act_lv1()
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click

    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                Dim rstpa As New ADODB.Recordset
                Dim cmdpa As New ADODB.Command
                ' Sub-item 1 is matched to cuenta_mst and sub-item 2 to num_part; a missing row is
                ' not an error and falls through to the placeholder branch.
                cmdpa.ActiveConnection = dbs
                cmdpa.CommandText = "select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = ? and num_part = ?"
                ' Math.Max keeps the declared size at least 1 because an empty cell would give a
                ' size of 0, which a variable-length parameter cannot take; "1234" gives size 4,
                ' "" gives 1.
                cmdpa.Parameters.Append(cmdpa.CreateParameter("cuenta_mst", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, ListView1.FocusedItem.SubItems(1).Text.Length), ListView1.FocusedItem.SubItems(1).Text))
                cmdpa.Parameters.Append(cmdpa.CreateParameter("num_part", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, ListView1.FocusedItem.SubItems(2).Text.Length), ListView1.FocusedItem.SubItems(2).Text))
                rstpa.Open(cmdpa, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If rstpa.EOF Then
                    ' Any idioma other than exactly "English" gets the Spanish placeholder.
                    If idioma = "English" Then
                        My.Forms.frm_dat_ev.historia(ListView1.FocusedItem.SubItems(1).Text, ListView1.FocusedItem.SubItems(2).Text, "NO FOUND", "NO FOUND")
                    Else
                        My.Forms.frm_dat_ev.historia(ListView1.FocusedItem.SubItems(1).Text, ListView1.FocusedItem.SubItems(2).Text, "NO ENCONTRADO", "NO ENCONTRADO")
                    End If

                    ' ShowDialog blocks, so the recordset stays open until the user closes
                    ' frm_dat_ev, and it is closed only after that.
                    My.Forms.frm_dat_ev.ShowDialog()
                Else
                    My.Forms.frm_dat_ev.historia(ListView1.FocusedItem.SubItems(1).Text, ListView1.FocusedItem.SubItems(2).Text, rstpa.Fields("nom_cuenta").Value.ToString, rstpa.Fields("particion").Value.ToString)
                    My.Forms.frm_dat_ev.ShowDialog()
                End If
                rstpa.Close()
                rstpa = Nothing
            End If
        End If
    End Sub

    Private Sub ListView1_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged

    End Sub

    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ' The menu is cleared before the query, so if the id finds no row the menu is
                    ' left empty and not shown.
                    ContextMenuStrip1.Items.Clear()
                    rst_part = New ADODB.Recordset
                    Dim cmdpart As New ADODB.Command
                    cmdpart.ActiveConnection = dbs
                    cmdpart.CommandText = "select nom_cuenta, cuenta_mst, num_part, particion, id from particiones where id = ?"
                    ' CInt requires the focused item's text to be a whole number; text such as
                    ' "abc" raises an InvalidCastException here.
                    cmdpart.Parameters.Append(cmdpart.CreateParameter("id", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(ListView1.FocusedItem.Text)))
                    rst_part.Open(cmdpart, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not rst_part.EOF Then
                        With ContextMenuStrip1.Items
                            .Add(rst_part.Fields("cuenta_mst").Value.ToString + " - " + rst_part.Fields("nom_cuenta").Value.ToString)
                            .Add(rst_part.Fields("num_part").Value.ToString + " - " + rst_part.Fields("particion").Value.ToString)
                        End With
                        ' e.Location is relative to ListView1, so the menu appears at the clicked
                        ' point inside the list.
                        ContextMenuStrip1.Show(ListView1, e.Location)
                    End If
                    rst_part.Close()
                    rst_part = Nothing
                End If
            End If
        End If
    End Sub

    Private Sub ContextMenuStrip1_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles ContextMenuStrip1.Closed
        ContextMenuStrip1.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        act_lv1()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        act_lv1()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        act_lv1()
    End Sub
End Class
