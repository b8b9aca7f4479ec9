Imports TAPI3Lib
Imports JustRemotePhone

''' <summary>
''' One list window reused for many account views. Each public or Friend Sub rebuilds the title and
''' columns in English or Spanish according to idioma, clears the rows and fills them from the
''' database. The field busca_val records which mode the current listing is in. The double-click,
''' right-click and menu handlers read it to decide whether a row opens a customer, dials a number,
''' or appends a timestamped line to the notes box of frm_events or frm_seguimiento. Errors are
''' swallowed by each Catch, so a failed query leaves a partial or empty list rather than an error
''' dialog.
''' </summary>
Public Class frm_dat_ev
    ''' <summary>
    ''' Helper whose lgj_frm_dat_ev is called every time the form is activated.
    ''' </summary>
    Dim lengua As New Tellatra.lenguaje

    Dim db_file As String
    Dim db_file1 As String
    ''' <summary>
    ''' Customer and partition recordsets are kept at class level so that the Catch in datos_part
    ''' can close whichever one is still open.
    ''' </summary>
    Dim rst_cliente As New ADODB.Recordset
    Dim rst_prt As New ADODB.Recordset

    ''' <summary>
    ''' The reminders recordset is also kept at class level, so recordatorios can close it in its
    ''' Catch when its State is non-zero.
    ''' </summary>
    Dim rst_rec As New ADODB.Recordset
    Dim rs_ch As New ADODB.Recordset
    ''' <summary>
    ''' Mode of the current listing. emergentes and usuarios set it from nivel, and busca_cli sets
    ''' it from detalle; the other fillers leave it unchanged. With 1, a double-click on a users
    ''' list logs the user's name, and right-click dials the fifth column. With 2, a double-click
    ''' opens the account in frm_client. With 3, the first column is dialled and logged to
    ''' frm_events; 4 does the same to frm_seguimiento. With 5, the fifth column is dialled. With 6,
    ''' the first column is dialled without logging. Zero disables all of these.
    ''' </summary>
    Dim busca_val As Integer = 0
    ''' <summary>
    ''' Lists the account's emergency contacts ordered by prioridad. The number goes in the first
    ''' column, so modes 3, 4 and 6 can dial it, and the name in SubItems(1) can be written into the
    ''' log. busca_val is set before the Try, so the mode holds even if the query fails. An account
    ''' with no contacts gets an empty list and a message box in the current language.
    ''' </summary>
    Friend Sub emergentes(ByVal cuenta As String, ByVal nom_cuenta As String, nivel As Integer)
        busca_val = nivel
        Try
            If idioma = "English" Then
                Me.Text = "EMERGENT NUMBERS - ACCOUNT: " & cuenta & " - " & nom_cuenta
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("NUMBER", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("NAME", 200, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("RELATION", 250, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("PRIORITY", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("OBSERVATION", 250, HorizontalAlignment.Left)

            Else
                Me.Text = "NUMEROS DE EMERGENCIA - CUENTA " & ": " & cuenta & " - " & nom_cuenta
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("NUMERO", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("NOMBRE", 200, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("RELACION", 250, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("PRIORIDAD", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("OBSERVACIONES", 250, HorizontalAlignment.Left)
            End If

            ' Rows are cleared only after the columns are rebuilt, so a failed query still leaves
            ' the new headings over an empty list.
            Me.ListView1.Items.Clear()
            Dim rst_em As New ADODB.Recordset
            ' The single value cuenta binds to the only ? placeholder. The 2 and 3 are passed
            ' through to Recordset.Open as cursor type and lock type.
            abre_consulta(rst_em, "select * from emergentes where cuenta_mst = ? order by prioridad asc", dbs, 2, 3, cuenta)
            If Not rst_em.EOF Then
                Do Until rst_em.EOF
                    Dim lvl As ListViewItem = ListView1.Items.Add(rst_em.Fields("numero").Value.ToString)
                    ' The argument of SubItems.Add becomes the new subitem's initial text and is
                    ' overwritten at once by .Text. The column a value lands in depends only on
                    ' how many subitems were added before it. For that reason, each branch below
                    ' adds exactly one subitem, which keeps the later columns in place.
                    lvl.SubItems.Add(1).Text = rst_em.Fields("nombre").Value.ToString

                    lvl.SubItems.Add(2).Text = rst_em.Fields("relacion").Value.ToString
                    ' A null or blank prioridad still adds an empty subitem, so observacion stays
                    ' in the fifth column.
                    If Not (IsDBNull(rst_em.Fields("prioridad").Value)) Then
                        If rst_em.Fields("prioridad").Value.ToString <> "" Then
                            lvl.SubItems.Add(3).Text = rst_em.Fields("prioridad").Value.ToString
                        Else
                            lvl.SubItems.Add(3).Text = ""
                        End If
                    Else
                        lvl.SubItems.Add(3).Text = ""
                    End If
                    lvl.SubItems.Add(4).Text = rst_em.Fields("observacion").Value.ToString
                    lvl = Nothing
                    rst_em.MoveNext()
                Loop
                rst_em.Close()
                rst_em = Nothing
            Else
                If idioma = "English" Then
                    MsgBox("There are not Emergent Numbers")
                Else
                    MsgBox("No Existen Números de Emergencia")
                End If

                rst_em.Close()
                rst_em = Nothing
            End If

        Catch ex As Exception
            ' Any failure, such as a missing field, ends the fill silently; rows already added
            ' stay in the list.
            Err.Clear()

        End Try

    End Sub
    ''' <summary>
    ''' Fills the list from a recordset the caller has already opened. It reads cuenta, nombre and
    ''' direccion from each row and leaves the recordset at EOF. The recordset is not closed here;
    ''' the caller keeps ownership of it. detalle becomes busca_val, so passing 2 makes a
    ''' double-click open the chosen account in frm_client. The title shows detalle as a number.
    ''' </summary>
    Public Sub busca_cli(ByVal lista As ADODB.Recordset, ByVal detalle As Integer)
        busca_val = detalle
        If idioma = "English" Then
            Me.Text = "LOOKING FOR CUSTOMER - DETAILS:" & detalle
            Me.ListView1.Columns.Clear()
            Me.ListView1.Columns.Add("ACCONT", 60, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("NAME", 250, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("ADDRESS", 350, HorizontalAlignment.Left)
        Else
            Me.Text = "BUSCA CLIENTE - DETALLE " & ": " & detalle
            Me.ListView1.Columns.Clear()
            Me.ListView1.Columns.Add("CUENTA", 60, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("NOMBRE", 250, HorizontalAlignment.Left)
            Me.ListView1.Columns.Add("DIRECCION", 350, HorizontalAlignment.Left)
        End If

        ' Ascending sorting orders rows by the account text in the first column, compared as
        ' strings, so "100" lists before "20".
        Me.ListView1.Sorting = SortOrder.Ascending
        Me.ListView1.Items.Clear()


        ' There is no Try here, so a missing field or a closed recordset raises the error to the
        ' caller.
        Do Until lista.EOF
            Dim lvl As ListViewItem = ListView1.Items.Add(lista.Fields("cuenta").Value.ToString)
            lvl.SubItems.Add(1).Text = lista.Fields("nombre").Value.ToString
            lvl.SubItems.Add(2).Text = lista.Fields("direccion").Value.ToString

            lista.MoveNext()
        Loop



    End Sub
    ''' <summary>
    ''' Lists the zones of one partition, filtered by both cuenta and num_part. nom_cuenta and
    ''' particion appear only in the title. The method reuses rst62, which is recreated just before
    ''' the query.
    ''' </summary>
    Public Sub zonas(ByVal cuenta As String, ByVal num_part As String, ByVal nom_cuenta As String, ByVal particion As String)
        Try
            If idioma = "English" Then
                Me.Text = "ZONING - ACCOUNT" & ": " & cuenta & " - " & nom_cuenta & " PARTITION" & ": " & num_part & " - " & particion
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("ZONE", 40, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("DESCRIPTION", 300, HorizontalAlignment.Left)


            Else
                Me.Text = "ZONIFICACION - CUENTA " & ": " & cuenta & " - " & nom_cuenta & " PARTICION" & ": " & num_part & " - " & particion
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("ZONA", 40, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("DESCRIPCION", 300, HorizontalAlignment.Left)

            End If
            ' Zones are ordered by their text, so zone "10" appears before zone "9".
            Me.ListView1.Sorting = SortOrder.Ascending
            Me.ListView1.Items.Clear()
            rst62 = New ADODB.Recordset
            ' The two values bind in order to cuenta_mst and num_part.
            abre_consulta(rst62, "select * from zonas where cuenta_mst = ? and num_part = ?", dbs, 2, 3, cuenta, num_part)
            Do Until rst62.EOF
                Dim lvl As ListViewItem = ListView1.Items.Add(rst62.Fields("zona").Value.ToString)
                lvl.SubItems.Add(1).Text = rst62.Fields("descripcion").Value.ToString
                rst62.MoveNext()
            Loop
            rst62.Close()

            ' The selection is cleared after the refill, so the operator must pick a row before
            ' the double-click and right-click handlers act; they all require SelectedItems.Count
            ' > 0.
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ListView1.SelectedItems.Clear()
                End If
            End If

        Catch ex As Exception
            ' A State above zero means the recordset is still open, so Close is attempted only
            ' then, and the error is discarded afterwards.
            If rst62.State > 0 Then rst62.Close()
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Shows which partitions of the account are open and which are closed. Both queries filter
    ''' only on cuenta, so every partition of the account is listed; num_part and particion are used
    ''' only in the title. A row marked Open is added for each apertura record whose apertura value
    ''' is a number above zero. A row marked Closed is added for each cierre record whose cierre
    ''' value is above zero. A partition present in both tables appears twice.
    ''' </summary>
    Public Sub est_part(ByVal cuenta As String, ByVal num_part As String, ByVal nom_cuenta As String, ByVal particion As String)
        Try
            If idioma = "English" Then
                Me.Text = "STATE PARTITIONS - ACCOUNT:" & cuenta & " - " & nom_cuenta & " PARTITION" & ": " & num_part & " - " & particion
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("PARTITION", 40, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("NAME", 250, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("STATE", 100, HorizontalAlignment.Left)


            Else
                Me.Text = "ESTADO DE PARTICIONES - CUENTA " & ": " & cuenta & " - " & nom_cuenta & " PARTICION" & ": " & num_part & " - " & particion
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("PARTICION", 40, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("NOMBRE", 250, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("ESTADO", 100, HorizontalAlignment.Left)

            End If
            ' Ascending sorting orders all rows by partition text, so open and closed rows end up
            ' interleaved by partition number rather than grouped by table.
            Me.ListView1.Sorting = SortOrder.Ascending
            Me.ListView1.Items.Clear()
            rst62 = New ADODB.Recordset
            abre_consulta(rst62, "select * from apertura where cuenta_mst = ?", dbs, 2, 3, cuenta)
            Do Until rst62.EOF
                ' And evaluates both sides even when the value is DBNull; this works because
                ' DBNull's ToString gives an empty string. Example: "0" is skipped and "3" is
                ' listed. A non-numeric value makes CDbl throw, which ends the whole listing in
                ' the Catch with the rows already added.
                If Not IsDBNull(rst62.Fields("apertura").Value) And rst62.Fields("apertura").Value.ToString <> "" Then
                    If CDbl(rst62.Fields("apertura").Value.ToString) > 0 Then
                        Dim lvl As ListViewItem = ListView1.Items.Add(rst62.Fields("num_part").Value.ToString)
                        lvl.SubItems.Add(1).Text = rst62.Fields("particion").Value.ToString
                        If idioma = "English" Then
                            lvl.SubItems.Add(2).Text = "Open"
                        Else
                            lvl.SubItems.Add(2).Text = "Abierta"
                        End If

                        lvl = Nothing
                    End If
                End If
                rst62.MoveNext()
            Loop
            rst62.Close()
            ' The same rst62 object is reopened after Close for the closed-partition query.
            abre_consulta(rst62, "select * from cierre where cuenta_mst = ?", dbs, 2, 3, cuenta)
            Do Until rst62.EOF
                If Not IsDBNull(rst62.Fields("cierre").Value) And rst62.Fields("cierre").Value.ToString <> "" Then
                    If CDbl(rst62.Fields("cierre").Value.ToString) > 0 Then
                        Dim lvl As ListViewItem = ListView1.Items.Add(rst62.Fields("num_part").Value.ToString)
                        lvl.SubItems.Add(1).Text = rst62.Fields("particion").Value.ToString
                        If idioma = "English" Then
                            lvl.SubItems.Add(2).Text = "Closed"
                        Else
                            lvl.SubItems.Add(2).Text = "Cerrada"
                        End If
                        lvl = Nothing
                    End If
                End If
                rst62.MoveNext()
            Loop
            rst62.Close()

        Catch ex As Exception
            If rst62.State > 0 Then rst62.Close()
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Shows one partition's contact sheet as label/value rows. Address, city, group and note come
    ''' from cliente; then three phone numbers come from the particiones row for this partition.
    ''' Nothing is listed when cliente has no row for the account. When it has one, the four
    ''' customer rows always appear, with the value column left empty for null or blank fields. The
    ''' phone rows appear only if a matching particiones row exists.
    ''' </summary>
    Public Sub datos_part(ByVal cuenta As String, ByVal num_part As String, ByVal nom_cuenta As String, ByVal particion As String)
        Try
            If idioma = "English" Then
                Me.Text = "ZONING - ACCOUNT" & ": " & cuenta & " - " & nom_cuenta & " PARTITION : " & num_part & " - " & particion
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("DETAIL", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("DESCRIPTION", 700, HorizontalAlignment.Left)


            Else
                Me.Text = "ZONIFICACION - CUENTA " & ": " & cuenta & " - " & nom_cuenta & " PARTICION" & ": " & num_part & " - " & particion
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("DETALLE", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("DESCRIPCION", 700, HorizontalAlignment.Left)

            End If
            ' Sorting is off, so the rows stay in the fixed label order instead of being reordered
            ' by label text.
            Me.ListView1.Sorting = SortOrder.None
            Me.ListView1.Items.Clear()
            Dim lbl_of_ As String
            Dim lbl_loc As String
            Dim lbl_gr As String
            Dim lbl_nt As String
            Dim lbl_t1 As String
            Dim lbl_t2 As String
            Dim lbl_t3 As String
            ' The labels are chosen once per call in the current language and become the
            ' first-column text of each row.
            If idioma = "English" Then
                lbl_of_ = "ADDRESS: "
                lbl_loc = "CITY: "
                lbl_gr = "GROUP: "
                lbl_nt = "NOTE: "
                lbl_t1 = "PHONE 1: "
                lbl_t2 = "PHONE 2: "
                lbl_t3 = "PHONE 3: "

            Else
                lbl_of_ = "DIRECCION: "
                lbl_loc = "CIUDAD: "
                lbl_gr = "GRUPO: "
                lbl_nt = "NOTA: "
                lbl_t1 = "Teléfono 1:"
                lbl_t2 = "Teléfono 2:"
                lbl_t3 = "Teléfono 3:"

            End If
            ' rst_cliente is recreated because an earlier call may have set it to Nothing after
            ' closing it.
            rst_cliente = New ADODB.Recordset
            abre_consulta(rst_cliente, "select * from cliente where cuenta = ?", dbs, 2, 3, cuenta)

            If Not rst_cliente.EOF Then
                Dim lvl As ListViewItem = ListView1.Items.Add(lbl_of_)
                If Not (IsDBNull(rst_cliente.Fields("direccion").Value)) AndAlso rst_cliente.Fields("direccion").Value.ToString <> "" Then
                    lvl.SubItems.Add(1).Text = rst_cliente.Fields("direccion").Value.ToString

                End If
                lvl = Nothing
                Dim lv2 As ListViewItem = ListView1.Items.Add(lbl_loc)
                If Not (IsDBNull(rst_cliente.Fields("ciudad").Value)) AndAlso rst_cliente.Fields("ciudad").Value.ToString <> "" Then
                    lv2.SubItems.Add(1).Text = rst_cliente.Fields("ciudad").Value.ToString

                End If
                lv2 = Nothing
                Dim lv3 As ListViewItem = ListView1.Items.Add(lbl_gr)
                If Not (IsDBNull(rst_cliente.Fields("grupo").Value)) AndAlso rst_cliente.Fields("grupo").Value.ToString <> "" Then
                    lv3.SubItems.Add(1).Text = rst_cliente.Fields("grupo").Value.ToString
                End If
                lv3 = Nothing
                Dim lv4 As ListViewItem = ListView1.Items.Add(lbl_nt)
                If Not (IsDBNull(rst_cliente.Fields("nota").Value)) AndAlso rst_cliente.Fields("nota").Value.ToString <> "" Then
                    lv4.SubItems.Add(1).Text = rst_cliente.Fields("nota").Value.ToString
                End If
                lv4 = Nothing

                rst_prt = New ADODB.Recordset
                ' The partition query binds cuenta and num_part in that order, so only the
                ' selected partition's phones are shown.
                abre_consulta(rst_prt, "select * from particiones where cuenta_mst = ? and num_part = ?", dbs, 2, 3, cuenta, num_part)
                If Not rst_prt.EOF Then


                    ' Each phone row is added even when its number is blank; only the value column
                    ' is then left empty.
                    Dim lv5 As ListViewItem = ListView1.Items.Add(lbl_t1)
                    If Not (IsDBNull(rst_prt.Fields("telefono1").Value)) AndAlso rst_prt.Fields("telefono1").Value.ToString <> "" Then
                        lv5.SubItems.Add(1).Text = rst_prt.Fields("telefono1").Value.ToString
                    End If
                    lv5 = Nothing
                    Dim lv6 As ListViewItem = ListView1.Items.Add(lbl_t2)
                    If Not (IsDBNull(rst_prt.Fields("telefono2").Value)) AndAlso rst_prt.Fields("telefono2").Value.ToString <> "" Then
                        lv6.SubItems.Add(1).Text = rst_prt.Fields("telefono2").Value.ToString

                    End If
                    lv6 = Nothing
                    Dim lv7 As ListViewItem = ListView1.Items.Add(lbl_t3)
                    If Not (IsDBNull(rst_prt.Fields("telefono3").Value)) AndAlso rst_prt.Fields("telefono3").Value.ToString <> "" Then
                        lv7.SubItems.Add(1).Text = rst_prt.Fields("telefono3").Value.ToString
                    End If
                    lv7 = Nothing

                End If
                ' rst_prt is closed inside the customer branch, so it is touched only when the
                ' customer row existed.
                rst_prt.Close()
                rst_prt = Nothing

            End If
            rst_cliente.Close()
            rst_cliente = Nothing

        Catch ex As Exception
            ' Each recordset is closed here only if its State shows it still open.
            If rst_cliente.State > 0 Then
                rst_cliente.Close()
                rst_cliente = Nothing
            End If
            If rst_prt IsNot Nothing AndAlso rst_prt.State > 0 Then
                rst_prt.Close()
                rst_prt = Nothing
            End If
            Err.Clear()

        End Try
    End Sub
    ''' <summary>
    ''' Lists the partition's two weekly schedules from the first horario row as four rows. The
    ''' first row takes the lun_ap1 to dom_ap1 fields, the second the lun_ci1 to dom_ci1 fields, the
    ''' third the ap2 fields and the fourth the ci2 fields. Columns 1 to 7 follow the weekday
    ''' headings from Monday to Sunday. The last column of the first and third rows shows the activo
    ''' flag.
    ''' </summary>
    Public Sub horario(ByVal cuenta As String, ByVal num_part As String, ByVal nom_cuenta As String, ByVal particion As String)
        Try
            If idioma = "English" Then
                Me.Text = "SCHEDULE - ACCOUNT" & ": " & cuenta & " - " & nom_cuenta & " PARTITION : " & num_part & " - " & particion
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("DETAIL", 200, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Monday", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Tuesday", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Wednesday", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Thursday", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Friday", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Saturday", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Sunday", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Active", 100, HorizontalAlignment.Left)


            Else
                Me.Text = "HORARIOS - CUENTA " & ": " & cuenta & " - " & nom_cuenta & " PARTICION" & ": " & num_part & " - " & particion
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("DETALLE", 200, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Lunes", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Martes", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Miércoles", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Jueves", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Viernes", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Sábado", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Domingo", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("Activo", 100, HorizontalAlignment.Left)

            End If
            ' No sorting is used, because the second and fourth rows have no label and must stay
            ' under the labelled row they continue.
            Me.ListView1.Sorting = SortOrder.None
            Me.ListView1.Items.Clear()
            Dim lbl1 As String
            Dim lbl2 As String

            If idioma = "English" Then
                lbl1 = "SCHEDULE 1: "
                lbl2 = "SCHEDULE 2: "

            Else
                lbl1 = "HORARIO 1: "
                lbl2 = "HORARIO 2:"

            End If
            ' rst85 is recreated for each call. Close runs whether or not a horario row exists.
            rst85 = New ADODB.Recordset
            abre_consulta(rst85, "select * from horario where cuenta_mst = ? and num_part = ?", dbs, 2, 3, cuenta, num_part)
            If Not rst85.EOF Then
                ' Each day keeps its own column, left empty when its value is null or blank.
                Dim lv1 As ListViewItem = ListView1.Items.Add(lbl1)
                For i As Integer = 1 To 7 : lv1.SubItems.Add("") : Next
                If Not (IsDBNull(rst85.Fields("lun_ap1").Value)) AndAlso rst85.Fields("lun_ap1").Value.ToString <> "" Then
                    lv1.SubItems(1).Text = rst85.Fields("lun_ap1").Value.ToString

                End If
                If Not (IsDBNull(rst85.Fields("mar_ap1").Value)) AndAlso rst85.Fields("mar_ap1").Value.ToString <> "" Then
                    lv1.SubItems(2).Text = rst85.Fields("mar_ap1").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("mie_ap1").Value)) AndAlso rst85.Fields("mie_ap1").Value.ToString <> "" Then
                    lv1.SubItems(3).Text = rst85.Fields("mie_ap1").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("jue_ap1").Value)) AndAlso rst85.Fields("jue_ap1").Value.ToString <> "" Then
                    lv1.SubItems(4).Text = rst85.Fields("jue_ap1").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("vie_ap1").Value)) AndAlso rst85.Fields("vie_ap1").Value.ToString <> "" Then
                    lv1.SubItems(5).Text = rst85.Fields("vie_ap1").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("sab_ap1").Value)) AndAlso rst85.Fields("sab_ap1").Value.ToString <> "" Then
                    lv1.SubItems(6).Text = rst85.Fields("sab_ap1").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("dom_ap1").Value)) AndAlso rst85.Fields("dom_ap1").Value.ToString <> "" Then
                    lv1.SubItems(7).Text = rst85.Fields("dom_ap1").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("activo1").Value)) AndAlso rst85.Fields("activo1").Value.ToString <> "" Then
                    ' The active column gets text only when the field's string form is exactly
                    ' "True", and that text is then what is displayed; any other value adds
                    ' nothing.
                    If rst85.Fields("activo1").Value.ToString = "True" Then
                        lv1.SubItems.Add(8).Text = rst85.Fields("activo1").Value.ToString
                    End If
                End If
                lv1 = Nothing
                ' The empty first-column text marks this row as the continuation of schedule 1.
                ' The fourth row uses a single space for the same purpose with schedule 2.
                Dim lv11 As ListViewItem = ListView1.Items.Add("")
                For i As Integer = 1 To 7 : lv11.SubItems.Add("") : Next

                If Not (IsDBNull(rst85.Fields("lun_ci1").Value)) AndAlso rst85.Fields("lun_ci1").Value.ToString <> "" Then
                    lv11.SubItems(1).Text = rst85.Fields("lun_ci1").Value.ToString

                End If
                If Not (IsDBNull(rst85.Fields("mar_ci1").Value)) AndAlso rst85.Fields("mar_ci1").Value.ToString <> "" Then
                    lv11.SubItems(2).Text = rst85.Fields("mar_ci1").Value.ToString

                End If
                If Not (IsDBNull(rst85.Fields("mie_ci1").Value)) AndAlso rst85.Fields("mie_ci1").Value.ToString <> "" Then
                    lv11.SubItems(3).Text = rst85.Fields("mie_ci1").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("jue_ci1").Value)) AndAlso rst85.Fields("jue_ci1").Value.ToString <> "" Then
                    lv11.SubItems(4).Text = rst85.Fields("jue_ci1").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("vie_ci1").Value)) AndAlso rst85.Fields("vie_ci1").Value.ToString <> "" Then
                    lv11.SubItems(5).Text = rst85.Fields("vie_ci1").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("sab_ci1").Value)) AndAlso rst85.Fields("sab_ci1").Value.ToString <> "" Then
                    lv11.SubItems(6).Text = rst85.Fields("sab_ci1").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("dom_ci1").Value)) AndAlso rst85.Fields("dom_ci1").Value.ToString <> "" Then
                    lv11.SubItems(7).Text = rst85.Fields("dom_ci1").Value.ToString
                End If
                lv11 = Nothing
                ' lbl2 starts the second schedule, which follows the same layout as the first.
                Dim lv2 As ListViewItem = ListView1.Items.Add(lbl2)
                For i As Integer = 1 To 7 : lv2.SubItems.Add("") : Next
                If Not (IsDBNull(rst85.Fields("lun_ap2").Value)) AndAlso rst85.Fields("lun_ap2").Value.ToString <> "" Then
                    lv2.SubItems(1).Text = rst85.Fields("lun_ap2").Value.ToString

                End If
                If Not (IsDBNull(rst85.Fields("mar_ap2").Value)) AndAlso rst85.Fields("mar_ap2").Value.ToString <> "" Then
                    lv2.SubItems(2).Text = rst85.Fields("mar_ap2").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("mie_ap2").Value)) AndAlso rst85.Fields("mie_ap2").Value.ToString <> "" Then
                    lv2.SubItems(3).Text = rst85.Fields("mie_ap2").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("jue_ap2").Value)) AndAlso rst85.Fields("jue_ap2").Value.ToString <> "" Then
                    lv2.SubItems(4).Text = rst85.Fields("jue_ap2").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("vie_ap2").Value)) AndAlso rst85.Fields("vie_ap2").Value.ToString <> "" Then
                    lv2.SubItems(5).Text = rst85.Fields("vie_ap2").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("sab_ap2").Value)) AndAlso rst85.Fields("sab_ap2").Value.ToString <> "" Then
                    lv2.SubItems(6).Text = rst85.Fields("sab_ap2").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("dom_ap2").Value)) AndAlso rst85.Fields("dom_ap2").Value.ToString <> "" Then
                    lv2.SubItems(7).Text = rst85.Fields("dom_ap2").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("activo2").Value)) AndAlso rst85.Fields("activo2").Value.ToString <> "" Then
                    If rst85.Fields("activo2").Value.ToString = "True" Then
                        lv2.SubItems.Add(8).Text = rst85.Fields("activo2").Value.ToString
                    End If
                End If
                lv2 = Nothing
                Dim lv22 As ListViewItem = ListView1.Items.Add(" ")
                For i As Integer = 1 To 7 : lv22.SubItems.Add("") : Next

                If Not (IsDBNull(rst85.Fields("lun_ci2").Value)) AndAlso rst85.Fields("lun_ci2").Value.ToString <> "" Then
                    lv22.SubItems(1).Text = rst85.Fields("lun_ci2").Value.ToString

                End If
                If Not (IsDBNull(rst85.Fields("mar_ci2").Value)) AndAlso rst85.Fields("mar_ci2").Value.ToString <> "" Then
                    lv22.SubItems(2).Text = rst85.Fields("mar_ci2").Value.ToString

                End If
                If Not (IsDBNull(rst85.Fields("mie_ci2").Value)) AndAlso rst85.Fields("mie_ci2").Value.ToString <> "" Then
                    lv22.SubItems(3).Text = rst85.Fields("mie_ci2").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("jue_ci2").Value)) AndAlso rst85.Fields("jue_ci2").Value.ToString <> "" Then
                    lv22.SubItems(4).Text = rst85.Fields("jue_ci2").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("vie_ci2").Value)) AndAlso rst85.Fields("vie_ci2").Value.ToString <> "" Then
                    lv22.SubItems(5).Text = rst85.Fields("vie_ci2").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("sab_ci2").Value)) AndAlso rst85.Fields("sab_ci2").Value.ToString <> "" Then
                    lv22.SubItems(6).Text = rst85.Fields("sab_ci2").Value.ToString
                End If
                If Not (IsDBNull(rst85.Fields("dom_ci2").Value)) AndAlso rst85.Fields("dom_ci2").Value.ToString <> "" Then
                    lv22.SubItems(7).Text = rst85.Fields("dom_ci2").Value.ToString
                End If
                lv22 = Nothing
            End If
            rst85.Close()

        Catch ex As Exception
            ' If the query or a field read fails, the recordset is closed when still open and the
            ' list keeps whatever rows were added.
            If rst85.State > 0 Then rst85.Close()
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the users of one partition, one row per usuarios record with a non-blank usr; records
    ''' whose usr is null or empty are skipped. nivel becomes busca_val before the Try. With 1, a
    ''' double-click writes the user's name into frm_events. With 1 or 5, right-click dialing uses
    ''' the fifth column, which holds telefono1.
    ''' </summary>
    Public Sub usuarios(ByVal cuenta As String, ByVal num_part As String, ByVal nom_cuenta As String, ByVal particion As String, nivel As Integer)
        busca_val = nivel
        Try
            If idioma = "English" Then
                Me.Text = "USERS - ACCOUNT:" & cuenta & " - " & nom_cuenta & " PARTITION : " & num_part & " - " & particion
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("USER", 40, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("NAME", 300, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("CODE", 300, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("NIC", 150, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("PHONE 1", 120, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("TITLE 1", 200, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("PHONE 2", 120, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("TITLE 2", 200, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("KEY", 80, HorizontalAlignment.Left)

            Else
                Me.Text = "USUARIOS - CUENTA " & ": " & cuenta & " - " & nom_cuenta & " PARTICION" & ": " & num_part & " - " & particion
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("USR", 40, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("NOMBRE", 300, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("CODIGO", 300, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("NIC", 150, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("TELEFONO 1", 120, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("TITULO 1", 200, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("TELEFONO 2", 120, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("TITULO 2", 200, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("CLAVE", 80, HorizontalAlignment.Left)
            End If
            ' Ascending sorting orders users by their usr text as strings, so "10" comes before
            ' "2".
            Me.ListView1.Sorting = SortOrder.Ascending
            Me.ListView1.Items.Clear()
            rst62 = New ADODB.Recordset
            abre_consulta(rst62, "select * from usuarios where cuenta_mst = ? and num_part = ?", dbs, 2, 3, cuenta, num_part)
            Do Until rst62.EOF
                ' And evaluates both sides even for DBNull, which is harmless because DBNull's
                ' ToString returns an empty string.
                If Not IsDBNull(rst62.Fields("usr").Value) And rst62.Fields("usr").Value.ToString <> "" Then
                    Dim lv1 As ListViewItem = ListView1.Items.Add(rst62.Fields("usr").Value.ToString)
                    If Not IsDBNull(rst62.Fields("nombre").Value) AndAlso rst62.Fields("nombre").Value.ToString <> "" Then
                        lv1.SubItems.Add(1).Text = rst62.Fields("nombre").Value.ToString
                    Else
                        lv1.SubItems.Add(1).Text = ""
                    End If
                    ' Each field from cargo onward adds one subitem, left empty when the value is
                    ' null or blank. The third column shows cargo under the CODE heading.
                    If Not IsDBNull(rst62.Fields("cargo").Value) Then
                        If rst62.Fields("cargo").Value.ToString <> "" Then
                            lv1.SubItems.Add(2).Text = rst62.Fields("cargo").Value.ToString
                        Else
                            lv1.SubItems.Add(2).Text = ""
                        End If
                    Else
                        lv1.SubItems.Add(2).Text = ""
                    End If
                    If Not IsDBNull(rst62.Fields("nic").Value) Then
                        If rst62.Fields("nic").Value.ToString <> "" Then
                            lv1.SubItems.Add(3).Text = rst62.Fields("nic").Value.ToString
                        Else
                            lv1.SubItems.Add(3).Text = ""
                        End If
                    Else
                        lv1.SubItems.Add(3).Text = ""
                    End If
                    ' This telefono1 value is the one modes 1 and 5 pass to marcar_telef.
                    If Not IsDBNull(rst62.Fields("telefono1").Value) Then
                        If rst62.Fields("telefono1").Value.ToString <> "" Then
                            lv1.SubItems.Add(4).Text = rst62.Fields("telefono1").Value.ToString
                        Else
                            lv1.SubItems.Add(4).Text = ""
                        End If
                    Else
                        lv1.SubItems.Add(4).Text = ""
                    End If

                    If Not IsDBNull(rst62.Fields("titulo1").Value) Then
                        If rst62.Fields("titulo1").Value.ToString <> "" Then
                            lv1.SubItems.Add(5).Text = rst62.Fields("titulo1").Value.ToString
                        Else
                            lv1.SubItems.Add(5).Text = ""
                        End If
                    Else
                        lv1.SubItems.Add(5).Text = ""
                    End If

                    If Not IsDBNull(rst62.Fields("telefono2").Value) Then
                        If rst62.Fields("telefono2").Value.ToString <> "" Then
                            lv1.SubItems.Add(6).Text = rst62.Fields("telefono2").Value.ToString
                        Else
                            lv1.SubItems.Add(6).Text = ""
                        End If
                    Else
                        lv1.SubItems.Add(6).Text = ""
                    End If

                    If Not IsDBNull(rst62.Fields("titulo2").Value) Then
                        If rst62.Fields("titulo2").Value.ToString <> "" Then
                            lv1.SubItems.Add(7).Text = rst62.Fields("titulo2").Value.ToString
                        Else
                            lv1.SubItems.Add(7).Text = ""
                        End If
                    Else
                        lv1.SubItems.Add(7).Text = ""
                    End If

                    ' clave fills the ninth and last column.
                    If Not IsDBNull(rst62.Fields("clave").Value) Then
                        If rst62.Fields("clave").Value.ToString <> "" Then
                            lv1.SubItems.Add(8).Text = rst62.Fields("clave").Value.ToString
                        Else
                            lv1.SubItems.Add(8).Text = ""
                        End If
                    Else
                        lv1.SubItems.Add(8).Text = ""
                    End If

                    lv1 = Nothing
                End If
                rst62.MoveNext()
            Loop

            rst62.Close()
        Catch ex As Exception
            If rst62.State > 0 Then rst62.Close()
            Err.Clear()

        End Try
    End Sub
    ''' <summary>
    ''' Builds the event history for one partition by merging two sources into an in-memory
    ''' recordset. The first source is the temporales rows from the main database. The second is up
    ''' to 300 rows from a per-account table in the database that carga_db opens as hst_tellatra.
    ''' Dates and times are stored as yyyy-MM-dd and HH:mm:ss text, so sorting the merged set on
    ''' those strings puts the newest events first. The list then shows dates as dd/MM/yyyy.
    ''' </summary>
    Public Sub historia(ByVal cuenta As String, ByVal num_part As String, ByVal nom_cuenta As String, ByVal particion As String)
        Try
            If idioma = "English" Then
                Me.Text = "HISTORY - ACCOUNT" & ": " & cuenta & " - " & nom_cuenta & " PARTITION : " & num_part & " - " & particion
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("DATE", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("TIME", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("CODE", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("TYPE", 300, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("DESCRIPTION", 300, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("COMMENTS", 300, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("LINE", 60, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("RECEIVER", 60, HorizontalAlignment.Left)


            Else
                Me.Text = "HISTORIA - CUENTA " & ": " & cuenta & " - " & nom_cuenta & " PARTICION" & ": " & num_part & " - " & particion
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("FECHA", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("HORA", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("CODIGO", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("TIPO", 300, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("DESCRIPCION", 300, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("COMENTARIOS", 300, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("LINEA", 60, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("RECEPTOR", 60, HorizontalAlignment.Left)

            End If
            Me.ListView1.Sorting = SortOrder.None
            Me.ListView1.Items.Clear()

            ' The fields are appended before Open, and no connection is given, so the recordset
            ' exists only in memory and accepts AddNew rows.
            Dim rst_00 As New ADODB.Recordset
            With rst_00.Fields
                .Append("fecha", 202, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                .Append("hora", 202, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                .Append("tipo", 202, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                .Append("codigo", 202, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                .Append("descripcion", 202, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
                .Append("comentario", 203, 1000, ADODB.FieldAttributeEnum.adFldIsNullable)
                .Append("linea", 203, 10, ADODB.FieldAttributeEnum.adFldIsNullable)
                .Append("receptor", 203, 10, ADODB.FieldAttributeEnum.adFldIsNullable)


            End With
            ' The order that is actually used comes from the Sort set after filling, not from this
            ' source text.
            rst_00.Open("order by fecha desc, hora desc", , -1, -1)
            rst84 = New ADODB.Recordset
            ' The rows are filtered by account and partition; both sources feed the same rst_00
            ' fields.
            abre_consulta(rst84, "select * from temporales where cuenta_mst = ? and num_part = ? order by fecha desc, hora desc", dbs, 2, 3, cuenta, num_part)
            Do Until rst84.EOF
                With rst_00
                    .AddNew()
                    ' DateTime.Parse reads the stored value through its text form in the current
                    ' culture. A value that does not parse throws, and the outer Catch then ends
                    ' the whole history listing. Fixed-width text such as "09:05:00" and
                    ' "14:30:00" sorts correctly when compared as strings.
                    .Fields("fecha").Value = Format(DateTime.Parse(rst84.Fields("fecha").Value.ToString), "yyyy-MM-dd")
                    .Fields("hora").Value = Format(DateTime.Parse(rst84.Fields("hora").Value.ToString), "HH:mm:ss")
                    .Fields("codigo").Value = rst84.Fields("codigo").Value.ToString
                    .Fields("tipo").Value = rst84.Fields("tipo").Value.ToString
                    .Fields("descripcion").Value = rst84.Fields("descripcion").Value.ToString
                    ' comentario is left unset when it is empty, so the in-memory field stays null
                    ' for that row.
                    If Not (IsDBNull(rst84.Fields("comentario").Value)) AndAlso rst84.Fields("comentario").Value.ToString <> "" Then
                        .Fields("comentario").Value = rst84.Fields("comentario").Value.ToString
                    End If
                    .Fields("linea").Value = rst84.Fields("linea").Value.ToString
                    .Fields("receptor").Value = rst84.Fields("receptor").Value.ToString

                End With
                rst84.MoveNext()
            Loop
            rst84.Close()


            Dim db_n As ADODB.Connection
            db_n = New ADODB.Connection
            ' The archive table is read only when carga_db reports success; otherwise only the
            ' temporales rows are listed.
            If carga_db(db_n, "hst_tellatra") Then
                Dim rst89 As New ADODB.Recordset
                Try

                    ' Table names cannot be passed as parameters, so cuenta is spliced into the
                    ' table name. It is accepted only if it contains nothing but letters, digits
                    ' and underscores. For example, "A12" queries t_A12historia, while "A-12"
                    ' skips the archive entirely.
                    If Not cuenta Like "*[!A-Za-z0-9_]*" Then
                        ' This query passes lock type 1 instead of 3. limit 300 caps the archive
                        ' rows at the 300 newest by fecha and hora.
                        abre_consulta(rst89, "select * from " & "t_" & cuenta & "historia where cuenta_mst = ? and num_part = ? order by fecha desc, hora desc limit 300", db_n, 2, 1, cuenta, num_part)
                        Do Until rst89.EOF
                            With rst_00
                                .AddNew()
                                ' Archive rows are normalised with the same formats as the
                                ' temporales rows, so both sources sort together.
                                .Fields("fecha").Value = Format(DateTime.Parse(rst89.Fields("fecha").Value.ToString), "yyyy-MM-dd")
                                .Fields("hora").Value = Format(DateTime.Parse(rst89.Fields("hora").Value.ToString), "HH:mm:ss")
                                .Fields("codigo").Value = rst89.Fields("codigo").Value.ToString
                                .Fields("tipo").Value = rst89.Fields("tipo").Value.ToString
                                .Fields("descripcion").Value = rst89.Fields("descripcion").Value.ToString
                                If Not (IsDBNull(rst89.Fields("comentario").Value)) AndAlso rst89.Fields("comentario").Value.ToString <> "" Then
                                    .Fields("comentario").Value = rst89.Fields("comentario").Value.ToString
                                End If
                                .Fields("linea").Value = rst89.Fields("linea").Value.ToString
                                .Fields("receptor").Value = rst89.Fields("receptor").Value.ToString
                            End With

                            rst89.MoveNext()
                        Loop
                        rst89.Close()
                    End If
                    rst89 = Nothing

                Catch ex As Exception
                    MsgBox(ex.Message)
                    Err.Clear()
                End Try


            End If
            If db_n.State > 0 Then db_n.Close()
            db_n = Nothing


            ' The cursor returns to the first row after the AddNew calls, and Sort is applied only
            ' when rows exist.
            rst_00.MoveFirst()
            If Not rst_00.EOF Then
                ' Sorting the text fields works because both sources were normalised to the same
                ' fixed-width formats above.
                rst_00.Sort = "fecha desc, hora desc"
                Do Until rst_00.EOF
                    ' The stored text is converted back to Date through the current culture and
                    ' then reformatted for display. The date is shown day first as dd/MM/yyyy, and
                    ' a time such as "14:30:00" stays 14:30:00.
                    Dim fc_an As Date = rst_00.Fields("fecha").Value.ToString
                    Dim fc_hora As Date = rst_00.Fields("hora").Value.ToString
                    Dim lvl As ListViewItem = ListView1.Items.Add(Format(fc_an, "dd/MM/yyyy"))

                    lvl.SubItems.Add(1).Text = Format(fc_hora, "HH:mm:ss")
                    lvl.SubItems.Add(2).Text = rst_00.Fields("codigo").Value.ToString
                    lvl.SubItems.Add(3).Text = rst_00.Fields("tipo").Value.ToString
                    lvl.SubItems.Add(4).Text = rst_00.Fields("descripcion").Value.ToString
                    If Not (IsDBNull(rst_00.Fields("comentario").Value)) Or rst_00.Fields("comentario").Value.ToString <> "" Then
                        lvl.SubItems.Add(5).Text = rst_00.Fields("comentario").Value.ToString
                    Else
                        lvl.SubItems.Add(5).Text = ""
                    End If
                    lvl.SubItems.Add(6).Text = rst_00.Fields("linea").Value.ToString
                    lvl.SubItems.Add(7).Text = rst_00.Fields("receptor").Value.ToString
                    lvl = Nothing
                    rst_00.MoveNext()
                Loop
                ' The in-memory recordset is closed only after all its rows have been copied into
                ' the list.
                rst_00.Close()

                rst_00 = Nothing

            End If

        Catch ex As Exception
            If rst84.State > 0 Then rst84.Close()
            If rst62 IsNot Nothing AndAlso rst62.State > 0 Then rst62.Close()
            Err.Clear()

        End Try
    End Sub
    ''' <summary>
    ''' Lists the reminders for the account, but only after Existe("recordatorio", "tellatra")
    ''' returns True. If it returns False, or if the table has no rows for the account, the operator
    ''' gets a message box instead. The start date, end date and message are shown as the fields'
    ''' plain text.
    ''' </summary>
    Public Sub recordatorios(ByVal cuenta As String, ByVal nom_cuenta As String)
        Try
            If idioma = "English" Then
                Me.Text = "REMINDERS - ACCOUNT" & ": " & cuenta & " - " & nom_cuenta
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("START DATE", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("FINAL DATE", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("MESSAGE", 500, HorizontalAlignment.Left)


            Else
                Me.Text = "RECORDATORIOS - CUENTA " & ": " & cuenta & " - " & nom_cuenta
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("FECHA INICIO", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("FECHA FINAL", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("MENSAJE", 500, HorizontalAlignment.Left)

            End If
            ' The ascending sort compares the first column as text, so the order follows the
            ' string form of fecha_ini, which is not necessarily chronological.
            Me.ListView1.Sorting = SortOrder.Ascending
            Me.ListView1.Items.Clear()

            If Existe("recordatorio", "tellatra") Then

                ' This assigns the class-level rst_rec, so the Catch below can close it if the
                ' query or the loop fails.
                rst_rec = New ADODB.Recordset
                abre_consulta(rst_rec, "select * from recordatorio where cuenta_mst = ?", dbs, 2, 3, cuenta)

                If Not rst_rec.EOF Then
                    Do Until rst_rec.EOF

                        Dim lv1 As ListViewItem = ListView1.Items.Add(rst_rec.Fields("fecha_ini").Value.ToString)

                        lv1.SubItems.Add(1).Text = rst_rec.Fields("fecha_fin").Value.ToString
                        lv1.SubItems.Add(2).Text = rst_rec.Fields("mensaje").Value.ToString
                        rst_rec.MoveNext()
                    Loop

                Else
                    If idioma = "English" Then
                        MsgBox("There are no Reminders")
                    Else
                        MsgBox("No Existen Recordatorios")
                    End If
                End If
                rst_rec.Close()
                rst_rec = Nothing
            Else
                If idioma = "English" Then
                    MsgBox("There are not Reminders")
                Else
                    MsgBox("No Existen Recordatorios")
                End If
            End If
        Catch ex As Exception
            If rst_rec.State > 0 Then rst_rec.Close()
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the follow-up notes for the account from seguimiento. The query orders rows by fecha
    ''' and then hora, but the ascending list sort then reorders them by the date text in the first
    ''' column. An empty result shows a message box in the current language.
    ''' </summary>
    Friend Sub seguimiento(ByVal cuenta As String, ByVal nom_cuenta As String)
        Try
            If idioma = "English" Then
                Me.Text = "TRACING - ACCOUNT" & ": " & cuenta & " - " & nom_cuenta
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("DATE", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("TIME", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("DETAIL", 500, HorizontalAlignment.Left)
            Else
                Me.Text = "SEGUIMIENTO - CUENTA " & ": " & cuenta & " - " & nom_cuenta
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("FECHA", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("HORA", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("DETALLE", 500, HorizontalAlignment.Left)
            End If
            Me.ListView1.Sorting = SortOrder.Ascending
            Me.ListView1.Items.Clear()
            Dim rst_seg As New ADODB.Recordset
            ' Only cuenta filters this query; follow-ups are not separated by partition.
            abre_consulta(rst_seg, "select * from seguimiento where cuenta_mst = ? order by fecha,hora asc", dbs, 2, 3, cuenta)
            If Not rst_seg.EOF Then
                Do Until rst_seg.EOF
                    Dim lv1 As ListViewItem = ListView1.Items.Add(rst_seg.Fields("fecha").Value.ToString)

                    lv1.SubItems.Add(1).Text = rst_seg.Fields("hora").Value.ToString
                    lv1.SubItems.Add(2).Text = rst_seg.Fields("detalle").Value.ToString
                    rst_seg.MoveNext()
                Loop
            Else
                If idioma = "English" Then
                    MsgBox("There are not Tracing")
                Else
                    MsgBox("No Existen Seguimientos")
                End If
            End If
            rst_seg.Close()
            rst_seg = Nothing
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the panel equipment recorded for the account, one row per panel record. Each row shows
    ''' make, model, version, location, IP address, main and backup numbers, install date and
    ''' observations as plain field text. An account with no panel rows gets a message box.
    ''' </summary>
    Friend Sub datos_panel(ByVal cuenta As String, ByVal nom_cuenta As String)
        Try
            If idioma = "English" Then
                Me.Text = "PANEL DATA - ACCOUNT" & ": " & cuenta & " - " & nom_cuenta
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("MAKE", 150, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("MODEL", 150, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("VERSION", 50, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("LOCATION", 150, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("IP ADDRESS", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("PHONE NUMBER", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("BACKUP PHONE NUMBER", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("INTALL DATE", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("OBSERVATIONS", 500, HorizontalAlignment.Left)
            Else
                Me.Text = "DATOS DE PANEL - CUENTA " & ": " & cuenta & " - " & nom_cuenta
                Me.ListView1.Columns.Clear()
                Me.ListView1.Columns.Add("MARCA", 150, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("MODELO", 150, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("VERSION", 50, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("UBICACION", 150, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("DIRECCION IP", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("NUMBERO TELEFONICO", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("NUMERO BACKUP", 100, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("FECHA INSTALACION", 90, HorizontalAlignment.Left)
                Me.ListView1.Columns.Add("OBSERVACIONES", 500, HorizontalAlignment.Left)
            End If
            Me.ListView1.Sorting = SortOrder.Ascending
            Me.ListView1.Items.Clear()
            ' This local rst_rec shadows the class-level field of the same name, so this method
            ' never touches the recordset that recordatorios closes.
            Dim rst_rec As New ADODB.Recordset
            abre_consulta(rst_rec, "select * from panel where cuenta_mst = ?", dbs, 2, 3, cuenta)
            ' The list is sorted ascending by the make text in the first column.
            If Not rst_rec.EOF Then
                Do Until rst_rec.EOF

                    Dim lv1 As ListViewItem = ListView1.Items.Add(rst_rec.Fields("marca").Value.ToString)

                    lv1.SubItems.Add(1).Text = rst_rec.Fields("modelo").Value.ToString
                    lv1.SubItems.Add(2).Text = rst_rec.Fields("version").Value.ToString
                    lv1.SubItems.Add(3).Text = rst_rec.Fields("ubicacion").Value.ToString
                    lv1.SubItems.Add(4).Text = rst_rec.Fields("direccion_ip").Value.ToString
                    lv1.SubItems.Add(5).Text = rst_rec.Fields("numero").Value.ToString
                    lv1.SubItems.Add(6).Text = rst_rec.Fields("bkp_numero").Value.ToString
                    lv1.SubItems.Add(7).Text = rst_rec.Fields("fecha_inst").Value.ToString
                    lv1.SubItems.Add(8).Text = rst_rec.Fields("observaciones").Value.ToString
                    rst_rec.MoveNext()
                Loop

            Else
                If idioma = "English" Then
                    MsgBox("There are not Panel Data")
                Else
                    MsgBox("No Existen Datos de Panel")
                End If
            End If
            rst_rec.Close()
            rst_rec = Nothing
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' lgj_frm_dat_ev is called each time the form becomes active, not just once after loading.
    ''' </summary>
    Private Sub frm_dat_ev_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Call lengua.lgj_frm_dat_ev()
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so Escape closes the form even while the list has focus. Unlike Salir,
    ''' Escape leaves busca_val unchanged.
    ''' </summary>
    Private Sub frm_dat_ev_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The mode is reset before closing, so this instance stops acting on clicks until a filler
    ''' sets busca_val again.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        busca_val = 0
        Me.Close()

    End Sub

    Private Sub frm_dat_ev_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The three mode checks are separate Ifs rather than ElseIf. Each branch that acts sets
    ''' busca_val to 0, so at most one of them runs per double-click. All of them require a selected
    ''' row and read ListView1.FocusedItem.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView1.DoubleClick
        If busca_val = 1 Then
            ' Mode 1 acts only on a users listing, recognised by the first word of the title in
            ' either language, so emergentes called with nivel 1 does nothing here.
            If Microsoft.VisualBasic.Left(Me.Text, 8) = "USUARIOS" Or Microsoft.VisualBasic.Left(Me.Text, 5) = "USERS" Then

                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        ' Appends a line to frm_events.TextBox1: the time, for example "14:30:00",
                        ' then " - " and the user's name. The time comes from Now converted to UTC
                        ' and back, which gives local time again, formatted as a long time in the
                        ' current culture.
                        frm_events.TextBox1.Text = Trim(frm_events.TextBox1.Text & vbNewLine & FormatDateTime(Now.ToUniversalTime.ToLocalTime(), DateFormat.LongTime) & " - " & ListView1.FocusedItem.SubItems(1).Text)
                        busca_val = 0
                        Me.Close()
                    End If
                End If
            End If
        End If
        If busca_val = 2 Then
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ' The mode is cleared and this form closed before frm_client loads the account
                    ' from the first column and is shown modally.
                    busca_val = 0
                    Me.Close()
                    Call frm_client.carga_cuenta(ListView1.FocusedItem.Text)
                    frm_client.TopLevel = True
                    frm_client.ShowDialog()
                End If
            End If
        End If
        ' In mode 3, a double-click dials the first column of the focused row. Unlike the menu, it
        ' writes nothing to the log, whatever marcar_telef returns.
        If busca_val = 3 Then
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then

                    If idioma = "English" Then
                        ' The comment argument is localised, while appname and callparty are
                        ' always the fixed text "Tellatra".
                        If marcar_telef(ListView1.FocusedItem.Text, "Tellatra", "Tellatra", "Operator-Assisted Dialing") = True Then
                        Else
                        End If
                    Else
                        If marcar_telef(ListView1.FocusedItem.Text, "Tellatra", "Tellatra", "Marcado Asistido por Operador") = True Then
                        Else

                        End If
                    End If
                    ' busca_val drops to 0 whether or not the dial succeeded, so later
                    ' double-clicks and right-clicks on this list do nothing.
                    busca_val = 0

                End If
            End If


        End If

    End Sub
    ''' <summary>
    ''' Dials numero and returns True once the call request has been handed over. It returns False
    ''' when the remote phone is not ready or any exception occurs, and it never waits for the call
    ''' to be answered. The value of telefono chooses the route. True uses the JustRemotePhone
    ''' application named "JustPhone". Otherwise a TAPI3 RequestMakeCall receives the number,
    ''' application name, called party and comment. The TAPI object is created only on its route,
    ''' inside the Try, so where telephony (COM) is missing that route just returns False.
    ''' </summary>
    Private Function marcar_telef(ByVal numero As String, ByVal appname As String, ByVal callparty As String, ByVal coment As String) As Boolean
        Dim Obj As JustRemotePhone.RemotePhoneService.Application = New JustRemotePhone.RemotePhoneService.Application("JustPhone")
        Dim mkcall As TAPI3Lib.RequestMakeCall
        Try
            If telefono = True Then

                ' The remote phone must already be in the Ready state; otherwise nothing is
                ' dialled, and the callers that log only on success write nothing.
                If Not Obj.State = RemotePhoneService.ApplicationState.Ready Then Return False

                Obj.BeginConnect(True)

                ' AddSeconds(1 / 86400) adds only about 0.0000116 seconds, so the deadline is
                ' effectively two seconds from now.
                Dim finish_time As DateTime = Now.AddSeconds(1 / 86400).AddSeconds(2)

                ' Busy-waits while pumping Windows messages with DoEvents, giving BeginConnect
                ' time to proceed before Call. Because messages are pumped, other clicks on this
                ' form can run inside this wait.
                While (Now <= finish_time)
                    Application.DoEvents()
                End While

                ' The number is passed exactly as shown in the list; no formatting is applied.
                Obj.Phone.Call(numero)

                ' The connection is closed right after the call request is issued.
                Obj.BeginDisconnect()

                Obj = Nothing

                Return True
            Else
                ' On this path, True is returned as soon as MakeCall returns without throwing.
                mkcall = New TAPI3Lib.RequestMakeCall
                mkcall.MakeCall(numero, appname, callparty, coment)
                mkcall = Nothing
                Return True
            End If

        Catch ex As Exception
            ' Any failure on either path becomes a False result, and the error is discarded.
            Obj = Nothing
            mkcall = Nothing
            Err.Clear()

            Return False
        End Try

    End Function

    ''' <summary>
    ''' A right-click rebuilds the context menu from scratch each time and shows it at the mouse
    ''' position only when a row is selected. Modes 3 and 4 offer Dialer and Register; modes 1, 5
    ''' and 6 offer only Dialer. In mode 0 or 2, nothing appears.
    ''' </summary>
    Private Sub ListView1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        Try

            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.ContextMenuStrip1.Items.Clear()

                If busca_val = 3 Or busca_val = 4 Then
                    If ListView1.Items.Count > 0 Then
                        If ListView1.SelectedItems.Count > 0 Then
                            With ContextMenuStrip1.Items
                                If idioma = "English" Then
                                    ' These texts are compared verbatim in
                                    ' ContextMenuStrip1_ItemClicked, so both places must stay
                                    ' identical in each language.
                                    .Add("Dialer")
                                    .Add("Register")
                                Else
                                    .Add("Marcar")
                                    .Add("Registrar")
                                End If

                            End With
                            Me.ContextMenuStrip1.Show(Me.ListView1, e.Location)
                        End If
                    End If
                ElseIf busca_val = 1 Or busca_val = 5 Or busca_val = 6 Then
                    If ListView1.Items.Count > 0 Then
                        If ListView1.SelectedItems.Count > 0 Then
                            With ContextMenuStrip1.Items
                                If idioma = "English" Then
                                    .Add("Dialer")
                                Else
                                    .Add("Marcar")
                                End If

                            End With
                            Me.ContextMenuStrip1.Show(Me.ListView1, e.Location)
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            Err.Clear()
        End Try

    End Sub


    ''' <summary>
    ''' Identifies the chosen entry by its localised text and acts according to the mode. In modes 3
    ''' and 4, Dialer calls the first column and, only when marcar_telef returns True, logs the
    ''' time, number, name and a fixed tag to frm_events or frm_seguimiento. Register writes the
    ''' same line without dialing and then closes this form. In modes 1 and 5, Dialer calls the
    ''' fifth column; in mode 6 it calls the first column; neither of these logs anything.
    ''' </summary>
    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        Try
            Dim lbl_mar As String
            Dim lbl_reg As String
            If idioma = "English" Then
                lbl_mar = "Dialer"
                lbl_reg = "Register"

            Else
                lbl_mar = "Marcar"
                lbl_reg = "Registrar"

            End If
            If busca_val = 3 Then
                Dim opc As String = e.ClickedItem.Text
                If opc = lbl_mar Then
                    If idioma = "English" Then
                        If marcar_telef(ListView1.FocusedItem.Text, "Tellatra", "Tellatra", "Operator-Assisted Dialing") Then
                            With frm_events
                                ' The line joins the long time, the number from the first column,
                                ' the name from the second column and the tag DIALED NUMBER with "
                                ' - " separators.
                                .TextBox1.Text = Trim(frm_events.TextBox1.Text & vbNewLine & FormatDateTime(Now.ToUniversalTime.ToLocalTime(), DateFormat.LongTime) & " - " & ListView1.FocusedItem.Text & " - " & ListView1.FocusedItem.SubItems(1).Text & " - DIALED NUMBER")

                            End With
                        End If

                    Else
                        If marcar_telef(ListView1.FocusedItem.Text, "Tellatra", "Tellatra", "Marcado Asistido por Operador") Then
                            With frm_events
                                .TextBox1.Text = Trim(frm_events.TextBox1.Text & vbNewLine & FormatDateTime(Now.ToUniversalTime.ToLocalTime(), DateFormat.LongTime) & " - " & ListView1.FocusedItem.Text & " - " & ListView1.FocusedItem.SubItems(1).Text & " - NUMBERO MARCADO")

                            End With
                        End If
                    End If
                ElseIf opc = lbl_reg Then
                    If idioma = "English" Then
                        With frm_events
                            ' Register writes the same wording as a successful dial, so the log
                            ' does not show whether the number was actually dialled from this
                            ' window.
                            .TextBox1.Text = Trim(frm_events.TextBox1.Text & vbNewLine & FormatDateTime(Now.ToUniversalTime.ToLocalTime(), DateFormat.LongTime) & " - " & ListView1.FocusedItem.Text & " - " & ListView1.FocusedItem.SubItems(1).Text & " - DIALED NUMBER")

                        End With
                    Else

                        With frm_events
                            .TextBox1.Text = Trim(frm_events.TextBox1.Text & vbNewLine & FormatDateTime(Now.ToUniversalTime.ToLocalTime(), DateFormat.LongTime) & " - " & ListView1.FocusedItem.Text & " - " & ListView1.FocusedItem.SubItems(1).Text & " - NUMBERO MARCADO")

                        End With
                    End If
                    ' Only Register closes the window; after Dialer the list stays open for
                    ' another call.
                    Me.Close()

                End If

            ElseIf busca_val = 4 Then

                ' Mode 4 mirrors mode 3, but the line goes into frm_seguimiento.TextBox1 instead
                ' of frm_events.
                Dim opc As String = e.ClickedItem.Text
                If opc = lbl_mar Then
                    If idioma = "English" Then
                        If marcar_telef(ListView1.FocusedItem.Text, "Tellatra", "Tellatra", "Operator-Assisted Dialing") Then
                            With frm_seguimiento
                                .TextBox1.Text = Trim(frm_seguimiento.TextBox1.Text & vbNewLine & FormatDateTime(Now.ToUniversalTime.ToLocalTime(), DateFormat.LongTime) & " - " & ListView1.FocusedItem.Text & " - " & ListView1.FocusedItem.SubItems(1).Text & " - DIALED NUMBER")

                            End With
                        End If
                    Else
                        If marcar_telef(ListView1.FocusedItem.Text, "Tellatra", "Tellatra", "Marcado Asistido por Operador") Then
                            With frm_seguimiento
                                .TextBox1.Text = Trim(frm_seguimiento.TextBox1.Text & vbNewLine & FormatDateTime(Now.ToUniversalTime.ToLocalTime(), DateFormat.LongTime) & " - " & ListView1.FocusedItem.Text & " - " & ListView1.FocusedItem.SubItems(1).Text & " - NUMBERO MARCADO")

                            End With
                        End If
                    End If

                ElseIf opc = lbl_reg Then
                    If idioma = "English" Then
                        With frm_seguimiento
                            ' As in mode 3, Register logs with the dial wording and does not dial.
                            .TextBox1.Text = Trim(frm_seguimiento.TextBox1.Text & vbNewLine & FormatDateTime(Now.ToUniversalTime.ToLocalTime(), DateFormat.LongTime) & " - " & ListView1.FocusedItem.Text & " - " & ListView1.FocusedItem.SubItems(1).Text & " - DIALED NUMBER")

                        End With
                    Else

                        With frm_seguimiento
                            .TextBox1.Text = Trim(frm_seguimiento.TextBox1.Text & vbNewLine & FormatDateTime(Now.ToUniversalTime.ToLocalTime(), DateFormat.LongTime) & " - " & ListView1.FocusedItem.Text & " - " & ListView1.FocusedItem.SubItems(1).Text & " - NUMBERO MARCADO")

                        End With
                    End If
                    ' Closing after Register ends this listing, so a further entry needs the
                    ' window to be opened and filled again.
                    Me.Close()

                End If

            ElseIf busca_val = 1 Or busca_val = 5 Then
                Dim opc As String = e.ClickedItem.Text

                If opc = lbl_mar Then
                    If idioma = "English" Then
                        ' Index 4 is the fifth column, which usuarios fills with telefono1. In a
                        ' listing with fewer columns, reading it throws, and the Catch discards
                        ' the error.
                        If marcar_telef(ListView1.FocusedItem.SubItems(4).Text, "Tellatra", "Tellatra", "Operator-Assisted Dialing") Then
                        Else
                        End If
                    Else
                        If marcar_telef(ListView1.FocusedItem.SubItems(4).Text, "Tellatra", "Tellatra", "Marcado Asistido por Operador") Then
                        Else
                        End If
                    End If
                End If
            ElseIf busca_val = 6 Then
                ' Mode 6 dials the first column and logs nothing.
                Dim opc As String = e.ClickedItem.Text
                If opc = lbl_mar Then
                    If idioma = "English" Then
                        If marcar_telef(ListView1.FocusedItem.Text, "Tellatra", "Tellatra", "Operator-Assisted Dialing") Then
                        Else
                        End If
                    Else
                        ' Same call as in the English branch; the result is not used.
                        marcar_telef(ListView1.FocusedItem.Text, "Tellatra", "Tellatra", "Marcado Asistido por Operador")
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors here are discarded, so a failed dial or log attempt leaves no trace in the
            ' notes.
            Err.Clear()
        End Try


    End Sub

    ''' <summary>
    ''' Opens rst with a parameterised command. Each value in valores becomes a positional
    ''' adVarWChar input parameter, bound to the ? marks in sql from left to right, so the number of
    ''' values must match the number of placeholders. rst is declared ByVal but is a reference, so
    ''' the caller's object is the one that gets opened, and it must be closed before being passed
    ''' in again. tipo_cursor and bloqueo go straight to Recordset.Open.
    ''' </summary>
    Private Sub abre_consulta(ByVal rst As ADODB.Recordset, ByVal sql As String, ByVal conexion As ADODB.Connection, ByVal tipo_cursor As Integer, ByVal bloqueo As Integer, ByVal ParamArray valores() As String)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = conexion
        cmd.CommandText = sql
        For Each valor As String In valores
            ' The declared size is the value's length but at least 1, and Nothing becomes an empty
            ' string. For example, "A12" gets size 3 and Nothing gets size 1.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(valor)), If(valor, "")))
        Next
        rst.Open(cmd, , tipo_cursor, bloqueo)
    End Sub
End Class
