' Lists accounts and their partitions in ListView1 according to which of four radio buttons is
' checked. The four views are: partitions with an apertura row flagged '1'; cierre rows with a
' positive cierre value; and the station's client partitions that lack such an apertura row, or
' lack such a cierre row. Load fills ComboBox1 with group names, and a non-empty choice restricts
' the first two views to that group's member accounts. Every view writes the same four columns
' (account, name, partition number, partition), which the Excel export and the double-click
' handler read back by position. Queries run on the shared ADO connection dbs, mostly as
' parameterized commands built by consulta.
Imports ADODB
Public Class Frm_ctr_aper_cie
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Form-level recordset that the third and fourth views reassign for each client's partitions;
    ''' it is dropped when the form closes.
    ''' </summary>
    Dim rst_part As Recordset
    Private Sub Frm_ctr_aper_cie_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the form's reference to the partition recordset shared by the third and fourth
        ' views; the handlers close and drop their local recordsets themselves.
        Me.rst_part = Nothing

    End Sub

    Private Sub Frm_ctr_aper_cie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, the same as the Salir menu item.
        If e.KeyValue = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Load leaves every radio button unchecked, so ListView1 stays empty until the user picks a
    ''' view; the CheckedChanged handlers act only when their button is checked, so these resets
    ''' list nothing.
    ''' </summary>
    Private Sub Frm_ctr_aper_cie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rst_gr As New Recordset
        Try
            lengua.lgj_frm_ctr_aper_cie()
            ListView1.Items.Clear()
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            ComboBox1.Items.Clear()
            ' The empty first entry stands for no group: the first two views test ComboBox1.Text =
            ' "" to take their ungrouped path.
            ComboBox1.Items.Add("")
            rst_gr.Open("Select * from grupos", dbs, CursorTypeEnum.adOpenDynamic)
            While Not rst_gr.EOF
                ComboBox1.Items.Add(rst_gr.Fields("nombre").Value.ToString)
                rst_gr.MoveNext()
            End While
            rst_gr.Close()
            rst_gr = Nothing
        Catch ex As Exception
            rst_gr = Nothing
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Shows partitions whose apertura flag is '1'. The event also fires when the button is
    ''' unchecked, so the Checked test makes only the newly chosen view refill the list. Without a
    ''' group, one join of apertura to cliente is run; with a group, the same join runs once per
    ''' member account. Each matching apertura row becomes one line, so an account with three
    ''' flagged partitions gives three lines.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Dim rst_aper As Recordset
        Try
            If RadioButton1.Checked = True Then
                If ComboBox1.Text = "" Then
                    ListView1.Items.Clear()
                    rst_aper = New Recordset
                    ' When est_num_opr is above zero, only accounts whose cliente estacion equals
                    ' it are kept; at zero or below, the station condition is dropped and every
                    ' flagged row is listed.
                    If est_num_opr > 0 Then
                        rst_aper.Open("select apr_st.cuenta_mst," _
                                  & "apr_st.apertura," _
                                  & "apr_st.nom_cuenta," _
                                  & "apr_st.num_part," _
                                  & "apr_st.particion, " _
                                  & "cli_st.cuenta,cli_st.estacion " _
                                  & "from apertura as apr_st inner join cliente as cli_st on " _
                                  & " apr_st.cuenta_mst = cli_st.cuenta and apr_st.apertura = '1' and cli_st.estacion = " & est_num_opr, dbs, CursorTypeEnum.adOpenDynamic)
                    Else
                        rst_aper.Open("select apr_st.cuenta_mst," _
                             & "apr_st.apertura," _
                             & "apr_st.nom_cuenta," _
                             & "apr_st.num_part," _
                             & "apr_st.particion, " _
                             & "cli_st.cuenta,cli_st.estacion " _
                             & "from apertura as apr_st inner join cliente as cli_st on " _
                             & " apr_st.cuenta_mst = cli_st.cuenta and apr_st.apertura = '1'", dbs, CursorTypeEnum.adOpenDynamic)
                    End If
                    While Not rst_aper.EOF
                        ' The item text is cuenta_mst. The numbers passed to SubItems.Add are only
                        ' each sub-item's first text, which is overwritten at once, so columns 1
                        ' to 3 are placed by call order: name, partition number, partition.
                        Dim lista As ListViewItem = ListView1.Items.Add(rst_aper.Fields("cuenta_mst").Value.ToString)
                        lista.SubItems.Add(1).Text = rst_aper.Fields("nom_cuenta").Value.ToString
                        lista.SubItems.Add(2).Text = rst_aper.Fields("num_part").Value.ToString
                        lista.SubItems.Add(3).Text = rst_aper.Fields("particion").Value.ToString
                        rst_aper.MoveNext()
                    End While
                    rst_aper.Close()
                    rst_aper = Nothing
                Else
                    ListView1.Items.Clear()
                    Dim rst_gr As New Recordset
                    ' Member accounts come from grupos1 joined to grupos on id and matched by the
                    ' chosen name, which is passed as a parameter; a name that matches no group
                    ' yields no rows and leaves the list empty.
                    rst_gr.Open(consulta("select grupos1.cuenta_mst, grupos1.id_grupo, grupos.id, grupos.nombre  " _
                & "from grupos1, grupos  where grupos.nombre = ? and grupos.id = grupos1.id_grupo", ComboBox1.Text), , CursorTypeEnum.adOpenDynamic)


                    ' For a group, each member account gets its own query, and each of its open
                    ' partitions is added, as in the view without a group.
                    While Not rst_gr.EOF
                        ' A new Recordset is created for each member and is closed before the
                        ' cursor moves to the next member.
                        rst_aper = New Recordset
                        If est_num_opr > 0 Then
                            rst_aper.Open(consulta("select apr_st.cuenta_mst," _
                                 & "apr_st.apertura," _
                                 & "apr_st.nom_cuenta," _
                                 & "apr_st.num_part," _
                                 & "apr_st.particion, " _
                                 & "cli_st.cuenta,cli_st.estacion " _
                                 & "from apertura as apr_st inner join cliente as cli_st on " _
                                 & " apr_st.cuenta_mst = cli_st.cuenta and apr_st.apertura = '1' and apr_st.cuenta_mst = ? and cli_st.estacion = " & est_num_opr, rst_gr.Fields("cuenta_mst").Value.ToString), , CursorTypeEnum.adOpenDynamic)
                        Else
                            rst_aper.Open(consulta("select apr_st.cuenta_mst," _
                                 & "apr_st.apertura," _
                                 & "apr_st.nom_cuenta," _
                                 & "apr_st.num_part," _
                                 & "apr_st.particion, " _
                                 & "cli_st.cuenta,cli_st.estacion " _
                                 & "from apertura as apr_st inner join cliente as cli_st on " _
                                 & " apr_st.cuenta_mst = cli_st.cuenta and apr_st.apertura = '1' and apr_st.cuenta_mst = ?", rst_gr.Fields("cuenta_mst").Value.ToString), , CursorTypeEnum.adOpenDynamic)
                        End If

                        While Not rst_aper.EOF
                            Dim lista As ListViewItem = ListView1.Items.Add(rst_aper.Fields("cuenta_mst").Value.ToString)
                            lista.SubItems.Add(1).Text = rst_aper.Fields("nom_cuenta").Value.ToString
                            lista.SubItems.Add(2).Text = rst_aper.Fields("num_part").Value.ToString
                            lista.SubItems.Add(3).Text = rst_aper.Fields("particion").Value.ToString
                            rst_aper.MoveNext()
                        End While
                        rst_aper.Close()
                        rst_aper = Nothing
                        rst_gr.MoveNext()
                    End While
                    rst_gr.Close()
                    rst_gr = Nothing
                End If
            End If
        Catch ex As Exception
            ' On error, a still-open apertura recordset is closed and the message is shown; lines
            ' already added stay in the list.
            If rst_aper IsNot Nothing AndAlso rst_aper.State > 0 Then
                rst_aper.Close()
                rst_aper = Nothing
            End If
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Shows cierre rows whose cierre value is positive. Values go through Val and CInt, so '1' or
    ''' '2' pass, while '0', non-numeric text (Val gives 0) and NULL are skipped. Unlike the first
    ''' view, the station filter comes from Frmmon.Label12.Text and is checked with a separate
    ''' cliente query for each row.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Dim rst_cierr As Recordset
        Try
            If RadioButton2.Checked = True Then
                If ComboBox1.Text = "" Then
                    ListView1.Items.Clear()
                    rst_cierr = New Recordset
                    rst_cierr.Open("select * from cierre", dbs)
                    While Not rst_cierr.EOF
                        If Not IsDBNull(rst_cierr.Fields("cierre").Value) Then
                            If CInt(Val(rst_cierr.Fields("cierre").Value.ToString)) > 0 Then

                                ' Val gives 0 for empty or non-numeric label text, which turns the
                                ' station check off; with '3', a row is listed only when its
                                ' account has a cliente row at station 3.
                                If Val(Frmmon.Label12.Text) > 0 Then
                                    Dim rst_cl As New Recordset
                                    rst_cl.Open(consulta("select * from cliente where cuenta = ? and estacion = ?", rst_cierr.Fields("cuenta_mst").Value.ToString, Frmmon.Label12.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                                    If rst_cl.EOF Then
                                        rst_cl.Close()
                                        rst_cl = Nothing
                                        ' Jumps past the insertion to label 15, which sits before
                                        ' MoveNext, so the rejected row is skipped and the cursor
                                        ' still advances; a label placed after MoveNext would make
                                        ' the loop repeat the same row forever.
                                        GoTo 15
                                    End If
                                    rst_cl.Close()
                                    rst_cl = Nothing
                                End If

                                Dim lista As ListViewItem = ListView1.Items.Add(rst_cierr.Fields("cuenta_mst").Value.ToString)
                                lista.SubItems.Add(1).Text = rst_cierr.Fields("nom_cuenta").Value.ToString
                                lista.SubItems.Add(2).Text = rst_cierr.Fields("num_part").Value.ToString
                                lista.SubItems.Add(3).Text = rst_cierr.Fields("particion").Value.ToString


                            End If
                        End If
15:
                        rst_cierr.MoveNext()
                    End While
                    rst_cierr.Close()
                    rst_cierr = Nothing
                Else
                    ListView1.Items.Clear()
                    Dim rst_gr As New Recordset
                    ' Same member lookup as in the first view: group name to grupos.id to each
                    ' grupos1.cuenta_mst.
                    rst_gr.Open(consulta("select grupos1.cuenta_mst,grupos1.id_grupo,grupos.id, grupos.nombre  " _
                     & "from grupos1, grupos  where grupos.nombre = ? and grupos.id = grupos1.id_grupo", ComboBox1.Text), , CursorTypeEnum.adOpenDynamic)
                    While Not rst_gr.EOF
                        rst_cierr = New Recordset
                        rst_cierr.Open(consulta("select * from cierre where cuenta_mst = ?", rst_gr.Fields("cuenta_mst").Value.ToString))
                        ' As in the opened view, every cierre row of the group account is
                        ' considered.
                        While Not rst_cierr.EOF
                            If Not IsDBNull(rst_cierr.Fields("cierre").Value) Then
                                If CInt(Val(rst_cierr.Fields("cierre").Value.ToString)) > 0 Then
                                    If Val(Frmmon.Label12.Text) > 0 Then
                                        Dim rst_cl As New Recordset
                                        rst_cl.Open(consulta("select * from cliente where cuenta = ? and estacion = ?", rst_cierr.Fields("cuenta_mst").Value.ToString, Frmmon.Label12.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                                        If rst_cl.EOF Then
                                            rst_cl.Close()
                                            rst_cl = Nothing
                                            ' Label 16 comes before the MoveNext below, so a row
                                            ' rejected by the station check is skipped without
                                            ' stalling the loop.
                                            GoTo 16
                                        End If
                                        rst_cl.Close()
                                        rst_cl = Nothing
                                    End If
                                    Dim lista As ListViewItem = ListView1.Items.Add(rst_cierr.Fields("cuenta_mst").Value.ToString)
                                    lista.SubItems.Add(1).Text = rst_cierr.Fields("nom_cuenta").Value.ToString
                                    lista.SubItems.Add(2).Text = rst_cierr.Fields("num_part").Value.ToString
                                    lista.SubItems.Add(3).Text = rst_cierr.Fields("particion").Value.ToString
16:
                                End If
                            End If
                            rst_cierr.MoveNext()
                        End While
                        rst_cierr.Close()
                        rst_cierr = Nothing
                        rst_gr.MoveNext()
                    End While
                    rst_gr.Close()
                    rst_gr = Nothing
                End If
            End If
        Catch ex As Exception
            ' Closes the cierre recordset if it is still open, then reports the error; the list
            ' keeps the lines added so far.
            If rst_cierr IsNot Nothing AndAlso rst_cierr.State > 0 Then
                rst_cierr.Close()
                rst_cierr = Nothing
            End If
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Err.Clear()
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists partitions of the clients at station Frmmon.Label12.Text that have no apertura row
    ''' flagged '1'. The loops nest three levels: clients, then each client's partitions in
    ''' rst_part, then one existence query per partition. With 20 clients of 4 partitions each, that
    ''' is 80 apertura queries. This view ignores ComboBox1, so a chosen group does not narrow it.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Dim rst_aper As Recordset
        Dim rst_cli As New Recordset
        Try
            If RadioButton3.Checked = True Then
                ListView1.Items.Clear()
                rst_cli.Open(consulta("select * from cliente where estacion = ?", Frmmon.Label12.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                While Not rst_cli.EOF
                    ' The form field is reassigned for each client; the previous client's
                    ' partitions were closed at the end of its pass.
                    rst_part = New Recordset
                    rst_part.Open(consulta("select * from particiones where cuenta_mst = ?", rst_cli.Fields("cuenta").Value.ToString), , CursorTypeEnum.adOpenDynamic)
                    While Not rst_part.EOF
                        If Not IsDBNull(rst_part.Fields("cuenta_mst").Value) Then
                            If Not rst_part.Fields("cuenta_mst").Value.ToString = "" Then
                                rst_aper = New Recordset
                                rst_aper.Open(consulta("select * from apertura where cuenta_mst = ? and num_part = ? and apertura = '1'", rst_part.Fields("cuenta_mst").Value.ToString, rst_part.Fields("num_part").Value.ToString), , CursorTypeEnum.adOpenDynamic)
                                ' EOF right after Open means no flagged apertura row exists for
                                ' this account and partition number, and only that case adds the
                                ' partition to the list.
                                If rst_aper.EOF Then
                                    Dim lista As ListViewItem = ListView1.Items.Add(rst_part.Fields("cuenta_mst").Value.ToString)
                                    lista.SubItems.Add(1).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                    lista.SubItems.Add(2).Text = rst_part.Fields("num_part").Value.ToString
                                    lista.SubItems.Add(3).Text = rst_part.Fields("particion").Value.ToString
                                End If
                                ' Closed for each partition; the next pass creates a fresh
                                ' Recordset.
                                rst_aper.Close()
                            End If

                        End If
                        rst_part.MoveNext()
                    End While
                    rst_part.Close()
                    rst_cli.MoveNext()
                End While
                rst_cli.Close()
                rst_aper = Nothing
            End If
        Catch ex As Exception
            If rst_aper IsNot Nothing AndAlso rst_aper.State > 0 Then
                rst_aper.Close()
                rst_cli.Close()
                rst_aper = Nothing

            End If
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the third view but tests cierre for a row flagged '1' instead of apertura, listing
    ''' the station's partitions that have none. The variable rst_aper holds the cierre query here.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Dim rst_aper As Recordset
        Dim rst_cli As New Recordset
        Try
            If RadioButton4.Checked = True Then
                ListView1.Items.Clear()
                rst_cli.Open(consulta("select * from cliente where estacion = ?", Frmmon.Label12.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                While Not rst_cli.EOF
                    rst_part = New Recordset
                    rst_part.Open(consulta("select * from particiones where cuenta_mst = ?", rst_cli.Fields("cuenta").Value.ToString), , CursorTypeEnum.adOpenDynamic)
                    While Not rst_part.EOF
                        If Not IsDBNull(rst_part.Fields("cuenta_mst").Value) Then
                            If Not rst_part.Fields("cuenta_mst").Value.ToString = "" Then
                                rst_aper = New Recordset
                                ' EOF here means the account and partition number have no cierre
                                ' row with cierre = '1'.
                                rst_aper.Open(consulta("select * from cierre where cuenta_mst = ? and num_part = ? and cierre = '1'", rst_part.Fields("cuenta_mst").Value.ToString, rst_part.Fields("num_part").Value.ToString), , CursorTypeEnum.adOpenDynamic)
                                If rst_aper.EOF Then
                                    Dim lista As ListViewItem = ListView1.Items.Add(rst_part.Fields("cuenta_mst").Value.ToString)
                                    lista.SubItems.Add(1).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                    lista.SubItems.Add(2).Text = rst_part.Fields("num_part").Value.ToString
                                    lista.SubItems.Add(3).Text = rst_part.Fields("particion").Value.ToString
                                End If
                                rst_aper.Close()
                            End If
                        End If
                        rst_part.MoveNext()
                    End While
                    rst_part.Close()
                    rst_cli.MoveNext()
                End While
                rst_cli.Close()
                rst_aper = Nothing
            End If
        Catch ex As Exception
            If rst_aper IsNot Nothing AndAlso rst_aper.State > 0 Then
                rst_aper.Close()
                rst_cli.Close()
                rst_aper = Nothing

            End If
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Export runs only for the opened and closed views; with the third or fourth view checked, the
    ''' handler does nothing. The list is copied into an in-memory ADO recordset with an added
    ''' estado column and handed to reporte_excel along with the chosen path.
    ''' </summary>
    Private Sub ExportarAExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarAExcelToolStripMenuItem.Click
        Dim reporte As New Recordset
        Try
            If RadioButton1.Checked Or RadioButton2.Checked Then
                With reporte
                    ' Fields must be appended before Open; opening with no source or connection
                    ' gives a recordset held only in memory.
                    .Fields.Append("cuenta_mst", DataTypeEnum.adVarWChar, 255, FieldAttributeEnum.adFldIsNullable)
                    .Fields.Append("particion", DataTypeEnum.adVarWChar, 255, FieldAttributeEnum.adFldIsNullable)
                    .Fields.Append("nom_cuenta", DataTypeEnum.adVarWChar, 255, FieldAttributeEnum.adFldIsNullable)
                    .Fields.Append("num_part", DataTypeEnum.adVarWChar, 255, FieldAttributeEnum.adFldIsNullable)
                    .Fields.Append("estado", DataTypeEnum.adVarWChar, 100, FieldAttributeEnum.adFldIsNullable)

                    .Open()
                    Dim x As Integer
                    If ListView1.Items.Count > 0 Then
                        For x = 0 To ListView1.Items.Count - 1
                            With reporte
                                .AddNew()
                                ' Each column is copied as shown; the Else branches write an empty
                                ' string, so no field is left NULL.
                                If ListView1.Items(x).Text <> "" Then
                                    .Fields("cuenta_mst").Value = ListView1.Items(x).Text
                                Else
                                    .Fields("cuenta_mst").Value = ""

                                End If
                                If ListView1.Items(x).SubItems(1).Text <> "" Then
                                    .Fields("nom_cuenta").Value = ListView1.Items(x).SubItems(1).Text
                                Else
                                    .Fields("nom_cuenta").Value = ""

                                End If
                                ' Sub-item 2 is the partition number and 3 its name, as the views fill them.
                                If ListView1.Items(x).SubItems(3).Text <> "" Then
                                    .Fields("particion").Value = ListView1.Items(x).SubItems(3).Text
                                Else
                                    .Fields("particion").Value = ""

                                End If
                                If ListView1.Items(x).SubItems(2).Text <> "" Then
                                    .Fields("num_part").Value = ListView1.Items(x).SubItems(2).Text
                                Else
                                    .Fields("num_part").Value = ""

                                End If
                                ' estado follows the checked button, so every row of one export
                                ' carries the same value, Abierto or Cerrado.
                                If RadioButton1.Checked Then
                                    .Fields("estado").Value = "Abierto"
                                ElseIf RadioButton2.Checked Then
                                    .Fields("estado").Value = "Cerrado"
                                End If
                            End With

                        Next
                    End If
                    ' After AddNew the cursor rests on the last added row, so EOF is False once at
                    ' least one line was copied; with an empty list the freshly opened recordset
                    ' is at EOF, and the no-records message is shown.
                    If Not .EOF Then
                        SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                        SaveFileDialog1.Title = "Guardar Como"
                        ' FileName is cleared before the dialog so that cancelling leaves it
                        ' empty; the dialog result is not read, and an empty name alone selects
                        ' the no-file message.
                        SaveFileDialog1.FileName = ""
                        SaveFileDialog1.ShowDialog()
                        If SaveFileDialog1.FileName <> "" Then
                            reporte_excel(reporte, SaveFileDialog1.FileName)
                        Else
                            ' idioma = "English" selects the English text; any other value gives
                            ' Spanish.
                            If idioma = "English" Then
                                MsgBox("No file Selected", MsgBoxStyle.Exclamation)
                            Else
                                MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                            End If
                        End If
                    Else
                        If idioma = "English" Then
                            MsgBox("There are no Records", MsgBoxStyle.OkOnly)
                        Else
                            MsgBox("No Existen Registros", MsgBoxStyle.OkOnly)
                        End If

                    End If
                    .Close()
                End With
                reporte = Nothing
            End If
        Catch ex As Exception
            ' Errors during export are dropped without a message, unlike in the list views.
            reporte.Close()
            reporte = Nothing
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Passes the focused line to frm_dat_ev.historia and then shows frm_dat_ev modally. The
    ''' account (item text) and partition number (sub-item 2) look up the partition's name in
    ''' particiones; if nothing matches, fixed not-found text replaces both name and partition. The
    ''' lookup recordset is closed only after the modal form returns.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                Dim rst_det As New Recordset
                ' Sub-item 2 holds num_part in all four views, so the lookup works whichever list
                ' is shown.
                rst_det.Open(consulta("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = ? and num_part = ?", ListView1.FocusedItem.Text, ListView1.FocusedItem.SubItems(2).Text), , CursorTypeEnum.adOpenDynamic)
                If rst_det.EOF Then
                    If idioma = "English" Then
                        frm_dat_ev.historia(ListView1.FocusedItem.Text, ListView1.FocusedItem.SubItems(2).Text, "NO FOUND", "NO FOUND")
                    Else
                        frm_dat_ev.historia(ListView1.FocusedItem.Text, ListView1.FocusedItem.SubItems(2).Text, "NO ENCONTRADO", "NO ENCONTRADO")
                    End If
                    frm_dat_ev.ShowDialog()
                Else
                    frm_dat_ev.historia(ListView1.FocusedItem.Text, ListView1.FocusedItem.SubItems(2).Text, rst_det.Fields("nom_cuenta").Value.ToString, rst_det.Fields("particion").Value.ToString)
                    frm_dat_ev.ShowDialog()
                End If
                rst_det.Close()
                rst_det = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an ADO Command on the shared connection dbs with one unnamed input parameter per
    ''' value, appended in argument order to fill the ? placeholders left to right. For example,
    ''' consulta("... cuenta = ? and estacion = ?", "100", "3") binds '100' first and '3' second,
    ''' each as adVarWChar of size 255. With no values, the command carries the SQL alone. Callers
    ''' pass the Command as the Recordset source and omit the connection argument, since the command
    ''' already has one.
    ''' </summary>
    Private Function consulta(ByVal sql As String, ByVal ParamArray valores() As String) As Command
        Dim cmd As New Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, valor))
        Next
        Return cmd
    End Function

End Class
