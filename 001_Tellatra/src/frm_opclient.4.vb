' Handles a client form's partition list and its client search by name or address. Choosing an
' account in ComboBox2 fills ListView2 from the partitions recordset. Button5 starts a search,
' Button6 steps to the next match and Button7 resets it, using the shared rst_clientes recordset,
' whose Filter is cleared after each use. The four text boxes pass every edit through
' Tellatra.valida_textbox, and TextBox4 also screens typed keys before that runs.
Option Explicit On

Imports System.Data.SqlClient
Imports ADODB
Partial Public Class frm_opclient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Partition rows shared with ComboBox2's handler, which filters them by one account and then
    ''' sets the filter back to empty so the next account starts from the full set.
    ''' </summary>
    Dim rst_particiones As Recordset

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Refills ListView2 with the partitions of the account whose code is the last four characters
    ''' of ComboBox2's text.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try
            ListView2.Items.Clear()
            ' Requery reloads the rows before filtering, so the list reflects the current data and
            ' not a stale copy.
            rst_particiones.Requery()
            ' For example, combo text "Cliente 0123" gives the filter cuenta_mst = '0123'. Setting
            ' Filter puts the current row on the first match, so the loop needs no MoveFirst.
            rst_particiones.Filter = "cuenta_mst = " & "'" & Microsoft.VisualBasic.Right(ComboBox2.Text, 4) & "'"
            While Not rst_particiones.EOF
                With ListView2.Items.Add(rst_particiones.Fields("num_part").Value.ToString)
                    ' Each partition becomes one row, with num_part as its text and particion in
                    ' the second column.
                    .SubItems.Add(1).Text = rst_particiones.Fields("particion").Value.ToString
                End With
                rst_particiones.MoveNext()
            End While
            rst_particiones.Filter = ""
        Catch ex As Exception
            ' The filter is cleared on failure too, so the recordset is not left limited to one
            ' account.
            rst_particiones.Filter = ""
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Starts a search only when TextBox4 has text and one of the two radio buttons is set. It also
    ''' enables the next-match and reset buttons.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            If TextBox4.Text <> "" Then
                If RadioButton4.Checked = True Or RadioButton5.Checked = True Then
                    Button6.Enabled = True
                    Button7.Enabled = True
                    If RadioButton4.Checked = True And RadioButton5.Checked = False Then
                        rst_clientes.Requery()
                        ' The search text goes between ADO wildcards, so "LOPEZ" becomes nombre
                        ' like '*LOPEZ*' and matches any name containing it.
                        rst_clientes.Filter = "nombre like " & "'" & "*" & TextBox4.Text & "*'"
                        If rst_clientes.EOF = False Then
                            ' busca_cli receives the recordset while it is still filtered. The
                            ' filter is cleared only afterwards, before the modal dialog opens.
                            frm_dat_ev.busca_cli(rst_clientes, 2)
                            rst_clientes.Filter = ""
                            frm_dat_ev.TopLevel = True
                            frm_dat_ev.ShowDialog()
                        End If
                        ' This second clear covers the case with no match, where the block above
                        ' is skipped.
                        rst_clientes.Filter = ""

                    ElseIf RadioButton5.Checked = True And RadioButton4.Checked = False Then
                        rst_clientes.Requery()
                        ' Works the same as the name branch but matches the text against the
                        ' address column.
                        rst_clientes.Filter = "direccion like " & "'" & "*" & TextBox4.Text & "*'"
                        If rst_clientes.EOF = False Then
                            frm_dat_ev.busca_cli(rst_clientes, 2)
                            rst_clientes.Filter = ""
                            frm_dat_ev.TopLevel = True
                            frm_dat_ev.ShowDialog()
                        End If
                        rst_clientes.Filter = ""


                    End If
                Else
                    If RadioButton4.Checked = False And RadioButton5.Checked = False Then
                        If idioma = "English" Then
                            MsgBox("Should You Choose an option", MsgBoxStyle.Information, "Search")
                        Else
                            MsgBox("Debe Elegir Alguna Opción", MsgBoxStyle.Information, "Buscar")
                        End If
                        Exit Sub
                    End If
                End If

            Else
                If idioma = "English" Then
                    MsgBox("Enter the Name or Address Reference", MsgBoxStyle.Information, "Client Search")
                Else
                    MsgBox("Ingrese el Nombre o Dirección de Referencia", MsgBoxStyle.Information, "Buscar Cliente")
                End If
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Moves to the next client matching TextBox4 and highlights that client's account row in
    ''' ListView1.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            If TextBox4.Text <> "" Then
                If RadioButton4.Checked = True Or RadioButton5.Checked = True Then
                    If RadioButton4.Checked = True Then
                        ' Find skips one row and searches forward from the current record, so each
                        ' click moves past the match already shown. Because the filter was cleared
                        ' earlier, the search runs over all clients.
                        rst_clientes.Find("nombre like " & "'" & "*" & TextBox4.Text & "*'", 1, SearchDirectionEnum.adSearchForward)
                        If rst_clientes.EOF = False Then
                            Dim cuenta As String = rst_clientes.Fields("cuenta").Value.ToString
                            ' The account is looked up by its text as stored, leading zeros kept.
                            Dim item As ListViewItem = ListView1.FindItemWithText(cuenta)
                            ' If the account is not listed in ListView1, the recordset still
                            ' advances but nothing is highlighted.
                            If Not item Is Nothing Then
                                ' The list is focused first, then the item is marked focused,
                                ' selected and scrolled into view, so the highlight shows and
                                ' FocusedItem is not empty.
                                ListView1.Focus()
                                ListView1.Items(item.Index).Focused = True
                                ListView1.FocusedItem.Selected = True
                                ListView1.FocusedItem.EnsureVisible()
                            End If
                        Else
                            ' When Find runs past the last match, the search controls return to
                            ' the state Button7 sets, so the next search must start again from
                            ' Button5.
                            RadioButton4.Checked = False
                            RadioButton5.Checked = False
                            Button5.Enabled = True
                            Button6.Enabled = False
                            Button7.Enabled = False
                            If idioma = "English" Then
                                MsgBox("There are no More Records")
                            Else
                                MsgBox("Ya no Existen más Registros")
                            End If
                        End If
                    End If

                    ' This check runs even after the name branch. It is skipped there because an
                    ' exhausted name search has already cleared both radio buttons.
                    If RadioButton5.Checked = True Then
                        rst_clientes.Find("direccion like " & "'" & "*" & TextBox4.Text & "*'", 1, SearchDirectionEnum.adSearchForward)
                        If rst_clientes.EOF = False Then
                            Dim cuenta As String = rst_clientes.Fields("cuenta").Value.ToString
                            Dim item As ListViewItem = ListView1.FindItemWithText(cuenta)
                            If Not item Is Nothing Then
                                ListView1.Focus()
                                ListView1.Items(item.Index).Focused = True
                                ListView1.FocusedItem.Selected = True
                                ListView1.FocusedItem.EnsureVisible()
                            End If
                        Else
                            RadioButton4.Checked = False
                            RadioButton5.Checked = False
                            Button5.Enabled = True
                            Button6.Enabled = False
                            Button7.Enabled = False
                            If idioma = "English" Then
                                MsgBox("There are no More Records")
                            Else
                                MsgBox("Ya no Existen más Registros")
                            End If
                        End If
                        Exit Sub
                    End If
                Else
                    If RadioButton4.Checked = False And RadioButton5.Checked = False Then
                        If idioma = "English" Then
                            MsgBox("Should You Choose an option", MsgBoxStyle.Information, "Search")
                        Else
                            MsgBox("Debe Elegir Alguna Opción", MsgBoxStyle.Information, "Buscar")
                        End If
                        Exit Sub
                    End If
                End If

            Else
                If idioma = "English" Then
                    MsgBox("Enter the Name or Address Reference", MsgBoxStyle.Information, "Client Search")
                Else
                    MsgBox("Ingrese el Nombre o Dirección de Referencia", MsgBoxStyle.Information, "Buscar Cliente")
                End If
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Screens each key typed into TextBox4. Letters and digits are uppercased, and control keys
    ''' such as backspace and separators such as space pass through.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            If True = Char.IsLower(e.KeyChar) Then
                e.KeyChar = UCase(e.KeyChar)
            End If
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' e.Handled is False on entry, so each comparison is true only when the key equals the
            ' character tested. That key is then blocked, while any other punctuation is let
            ' through.
            If e.Handled = (e.KeyChar <> Chr(39)) Then
                e.Handled = True
            ElseIf e.Handled = (e.KeyChar <> Chr(34)) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            ' Any key not in the groups above, such as a symbol, is discarded.
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Returns the search to its starting state, with no option chosen, only the start button
    ''' enabled, and stepping and reset disabled.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        Button5.Enabled = True
        Button6.Enabled = False
        Button7.Enabled = False
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' The text box is written back with whatever valida_textbox returns for its current text.
        ' The same pattern is used for the other three boxes below.
        Me.TextBox1.Text = Tellatra.valida_textbox(Me.TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Me.TextBox2.Text = Tellatra.valida_textbox(Me.TextBox2.Text)
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Me.TextBox3.Text = Tellatra.valida_textbox(Me.TextBox3.Text)
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Me.TextBox4.Text = Tellatra.valida_textbox(Me.TextBox4.Text)
    End Sub


End Class
