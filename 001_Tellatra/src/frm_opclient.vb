' Manages the client accounts behind the monitor: adding, editing, removing and listing accounts,
' and copying one partition's schedule, user and zone rows into report recordsets that the caller
' supplies. Load opens rst_clientes and rst_particiones, which stay open while the form is shown,
' and FormClosed closes them. act_lv1 depends on rst_clientes being open and re-reads it whenever
' the account list must be refreshed, including after Add and Remove. Account queries go through
' comando_sql with positional "?" parameters. Editing is handed to frm_client through carga_cuenta
' followed by ShowDialog, and each create or delete writes an audit entry through hist_aud in the
' current UI language.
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
    ''' Looks up the horario row for one account and partition and, if one exists, appends four rows
    ''' to rst_horario_rep, filled from the _ap1, _ci1, _ap2 and _ci2 day columns in that order.
    ''' Each appended row repeats the account, name and partition passed in. The name goes through
    ''' valida_text_rep each time. The caller owns rst_horario_rep and must have it open and
    ''' updatable.
    ''' </summary>
    Private Sub agrega_horario_xls(ByVal cuenta_mst As String, ByVal num_part As String, ByVal rst_horario_rep As ADODB.Recordset, ByVal nom_cuenta As String, ByVal particion As String)
        Dim rsporg As New ADODB.Recordset
        Try
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = dbs
            cmd.CommandText = "select * from horario where cuenta_mst = ? and num_part = ?"
            ' If(cuenta_mst, "") turns a Nothing argument into an empty string, so the parameter
            ' always gets a string value. The size is fixed at 255, unlike the length-based size
            ' used by comando_sql.
            cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(cuenta_mst, "")))
            cmd.Parameters.Append(cmd.CreateParameter("num_part", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(num_part, "")))
            rsporg.Open(cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Only the first matching horario row is read. Further rows for the same account and
            ' partition are ignored, and no row means nothing is appended.
            If Not rsporg.EOF Then
                Try
                    With rst_horario_rep
                        .AddNew()
                        .Fields("cuenta_mst").Value = cuenta_mst
                        .Fields("nom_cuenta").Value = valida_text_rep(nom_cuenta)
                        .Fields("num_part").Value = num_part
                        .Fields("particion").Value = particion
                        ' A null source column leaves that day's field untouched in the new row
                        ' instead of writing a value into it, so a null never reaches the report
                        ' through ToString.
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
                        ' activo is filled only on the rows built from the _ap1 and _ap2 columns,
                        ' from activo1 and activo2. The _ci rows never set it.
                        If Not IsDBNull(rsporg.Fields("activo1").Value) Then
                            .Fields("activo").Value = rsporg.Fields("activo1").Value.ToString
                        End If

                    End With
                    ' The second row takes its days from the _ci1 columns and sets no activo
                    ' field.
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
                    ' The third row uses the _ap2 columns, plus activo2 below.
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
                    ' The fourth and last row uses the _ci2 columns.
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
                    ' A failure while building the rows is swallowed here. Rows appended before
                    ' the failure stay in rst_horario_rep and the method still goes on to close
                    ' rsporg normally.
                    Err.Clear()
                End Try

            End If
            ' Reached on success and after a swallowed fill error; only query or open failures
            ' jump to the outer handler.
            rsporg.Close()
            rsporg = Nothing

        Catch ex As Exception
            ' The error is raised again after the recordset is released, so the caller can tell a
            ' failed query from an account with no schedule.
            Err.Clear()
            ' Checking State > 0 closes only a recordset that actually opened, so the cleanup
            ' cannot raise a second error that would hide the first one.
            If Not rsporg Is Nothing Then
                If rsporg.State > 0 Then
                    rsporg.Close()
                End If
                rsporg = Nothing
            End If
            Throw

        End Try

    End Sub
    ''' <summary>
    ''' Appends one row to rst_user_rep for each usuarios row of the account and partition. The
    ''' account, name, partition and user values are taken from each usuarios row itself. Text
    ''' columns pass through valida_text_rep, while phone numbers and cargo are copied as they are.
    ''' </summary>
    Private Sub agrega_usuario_xls(ByVal cuenta_mst As String, ByVal num_part As String, ByVal rst_user_rep As ADODB.Recordset, ByVal nom_cuenta As String, ByVal particion As String)
        Dim rsporg As New ADODB.Recordset
        Try
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = dbs
            cmd.CommandText = "select * from usuarios where cuenta_mst = ? and num_part = ?"
            cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(cuenta_mst, "")))
            cmd.Parameters.Append(cmd.CreateParameter("num_part", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(num_part, "")))
            rsporg.Open(cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Every usuarios row is visited. Each row is filled inside its own Try, so a row that
            ' fails is skipped and the rows after it are still added.
            Do While Not rsporg.EOF
                Try
                    With rst_user_rep

                        .AddNew()
                        ' These columns are copied without a null check. DBNull.ToString gives an
                        ' empty string, so a null source value arrives as "".
                        .Fields("cuenta_mst").Value = rsporg.Fields("cuenta_mst").Value.ToString
                        .Fields("nom_cuenta").Value = valida_text_rep(rsporg.Fields("nom_cuenta").Value.ToString)
                        .Fields("num_part").Value = rsporg.Fields("num_part").Value.ToString
                        .Fields("particion").Value = rsporg.Fields("particion").Value.ToString
                        .Fields("usr").Value = rsporg.Fields("usr").Value.ToString
                        .Fields("nom_usr").Value = valida_text_rep(rsporg.Fields("nombre").Value.ToString)


                        ' The optional columns below are written only when the source is not null;
                        ' otherwise that field of the new row is left untouched.
                        If Not IsDBNull(rsporg.Fields("direccion").Value) Then
                            .Fields("direccion_usr").Value = valida_text_rep(rsporg.Fields("direccion").Value.ToString)
                        End If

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
                    Err.Clear()

                End Try

                ' MoveNext sits outside the per-row Try, so the cursor advances even after a
                ' failed row and the loop cannot stall on it.
                rsporg.MoveNext()
            Loop
            rsporg.Close()
            rsporg = Nothing

        Catch ex As Exception
            ' Same cleanup as the other helpers: rows already added stay in rst_user_rep, rsporg
            ' is closed if open, and the original exception is raised again.
            Err.Clear()
            If Not rsporg Is Nothing Then
                If rsporg.State > 0 Then
                    rsporg.Close()
                End If
                rsporg = Nothing
            End If
            Throw

        End Try

    End Sub
    ''' <summary>
    ''' Appends one row to rst_zone_rep for each zonas row of the account and partition, copying the
    ''' account, name, partition and zone values and the description. As in agrega_usuario_xls,
    ''' these values come from each source row rather than from the parameters.
    ''' </summary>
    Private Sub agrega_zone_rep_xls(ByVal cuenta_mst As String, ByVal num_part As String, ByVal rst_zone_rep As ADODB.Recordset, ByVal nom_cuenta As String, ByVal particion As String)
        Dim rsporg As New ADODB.Recordset
        Try

            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = dbs
            cmd.CommandText = "select * from zonas where cuenta_mst = ? and num_part = ?"
            cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(cuenta_mst, "")))
            cmd.Parameters.Append(cmd.CreateParameter("num_part", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(num_part, "")))
            rsporg.Open(cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Every zonas row is visited; a row that fails inside the inner Try is skipped and the
            ' loop moves on.
            Do While Not rsporg.EOF
                Try
                    With rst_zone_rep

                        .AddNew()
                        .Fields("cuenta_mst").Value = rsporg.Fields("cuenta_mst").Value.ToString
                        .Fields("nom_cuenta").Value = valida_text_rep(rsporg.Fields("nom_cuenta").Value.ToString)
                        .Fields("num_part").Value = rsporg.Fields("num_part").Value.ToString
                        .Fields("particion").Value = rsporg.Fields("particion").Value.ToString
                        .Fields("zona").Value = rsporg.Fields("zona").Value.ToString
                        ' descripcion is stored as descripcion_zn after valida_text_rep; a null
                        ' description becomes "" through ToString.
                        .Fields("descripcion_zn").Value = valida_text_rep(rsporg.Fields("descripcion").Value.ToString)

                    End With

                Catch ex As Exception
                    Err.Clear()

                End Try

                ' Advancing outside the inner Try keeps the loop moving past a failed row.
                rsporg.MoveNext()
            Loop
            rsporg.Close()
            rsporg = Nothing

        Catch ex As Exception
            ' Any query or open error is raised again after the recordset is released. Rows added
            ' before the error stay in rst_zone_rep.
            Err.Clear()
            If Not rsporg Is Nothing Then
                If rsporg.State > 0 Then
                    rsporg.Close()
                End If
                rsporg = Nothing
            End If
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Supplies the English captions; lgj_frm_opclient is called first thing in Load.
    ''' </summary>
    Dim lengua As New lenguaje

    ''' <summary>
    ''' Builds an ADODB command on dbs, binding each value in order to the next "?" placeholder as a
    ''' wide string of at least length 1, the same way frm_client does.
    ''' </summary>
    Private Function comando_sql(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            ' Len of Nothing or "" is 0, so the size is clamped to at least 1: "1234" gives size 4
            ' and "" gives size 1. The parameter name is empty, so binding depends only on
            ' argument order.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(valor)), valor))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Opens rst_clientes (only the clients of var_estacion when a station is set) and
    ''' rst_particiones, which stay open for the search, list and partition handlers, and fills the
    ''' group list and the account list.
    ''' </summary>
    Private Sub frm_opclient_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captions are set before any data is loaded. This call is outside the Try, so an error
        ' here escapes Load instead of being shown in a message.
        lengua.lgj_frm_opclient()
        Try
            rst_clientes = New ADODB.Recordset
            rst_particiones = New ADODB.Recordset
            ' Val reads the leading number of var_estacion: "3" and "3abc" both give 3 and filter
            ' by station, while "", "0" or text give 0 and load every client. The filter itself
            ' binds the original string, not the Val result.
            If Val(var_estacion) > 0 Then
                rst_clientes.Open(comando_sql("select * from cliente where estacion = ?", var_estacion), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                rst_clientes.Open("select * from cliente", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            ' rst_particiones is opened here but not read in this method; it stays open with
            ' rst_clientes until FormClosed.
            rst_particiones.Open("select * from particiones", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ComboBox1.Items.Clear()
            ' The empty first item comes before the group names, and groups whose name is empty
            ' are skipped, so the list never contains a second blank entry.
            ComboBox1.Items.Add("")
            Dim rst_grupos As New ADODB.Recordset
            rst_grupos.Open("select nombre from grupos", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Do Until rst_grupos.EOF
                If rst_grupos.Fields("nombre").Value.ToString <> "" Then
                    ComboBox1.Items.Add(rst_grupos.Fields("nombre").Value.ToString)
                End If
                rst_grupos.MoveNext()
            Loop
            rst_grupos.Close()
            ListView2.Items.Clear()
            ' act_lv1 reads rst_clientes, so it must run after the open above. If any open fails,
            ' the Catch shows the message and the account list stays empty.
            act_lv1()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Releases the two recordsets opened in Load. The State check covers a Load that failed before
    ''' opening them, or a recordset that is already closed.
    ''' </summary>
    Private Sub frm_opclient_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If rst_clientes IsNot Nothing Then
            If rst_clientes.State > 0 Then rst_clientes.Close()
        End If
        If rst_particiones IsNot Nothing Then
            If rst_particiones.State > 0 Then rst_particiones.Close()
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the account list (account, name, address) and the "name - account" entries of
    ''' ComboBox2 from rst_clientes. frm_client calls it after saving an account while this form is
    ''' open.
    ''' </summary>
    Friend Sub act_lv1()
        Try
            ListView1.Items.Clear()
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("")
            ' Requery re-reads cliente, so accounts added or deleted elsewhere since the last
            ' refresh appear, and the cursor starts at the first row.
            rst_clientes.Requery()
            Do Until rst_clientes.EOF
                ' The ListView row shows the account in the first column, then the name and
                ' address as subitems.
                With ListView1.Items.Add(rst_clientes.Fields("cuenta").Value.ToString)
                    .SubItems.Add(rst_clientes.Fields("nombre").Value.ToString)
                    .SubItems.Add(rst_clientes.Fields("direccion").Value.ToString)
                End With
                ' ComboBox2 gets "name - account" text: a client named Centro with account 1234
                ' appears as "Centro - 1234". As in ComboBox1, the blank entry comes first.
                ComboBox2.Items.Add(rst_clientes.Fields("nombre").Value.ToString & " - " & rst_clientes.Fields("cuenta").Value.ToString)
                rst_clientes.MoveNext()
            Loop
            ' Back on the first row, so the "Next" search starts from the top of the list.
            rst_clientes.Requery()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Opens this form on the Add tab with the account number already typed, for an account that
    ''' reports events but is not registered yet.
    ''' </summary>
    Friend Sub crear_cli(ByVal cuenta As String)
        ' Tab 0 is the Add tab, so the account can be created straight away with Button1.
        ' ShowDialog keeps the caller waiting until this form closes.
        TabControl1.SelectedIndex = 0
        TextBox1.Text = cuenta
        Me.TopLevel = True
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens frm_client on the account when it exists in cliente and returns True; otherwise shows a
    ''' message and returns False.
    ''' </summary>
    Friend Function modif_cli(ByVal cuenta As String) As Boolean
        Dim rst_cli As New ADODB.Recordset
        Try
            rst_cli.Open(comando_sql("select cuenta from cliente where cuenta = ?", cuenta), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            ' The result is True exactly when cliente has a row with this account. The recordset
            ' is closed before frm_client opens, so no query stays open during the modal dialog.
            modif_cli = (rst_cli.EOF = False)
            rst_cli.Close()
            If modif_cli = True Then
                ' carga_cuenta runs before ShowDialog so that frm_client opens already showing
                ' this account.
                frm_client.carga_cuenta(cuenta)
                frm_client.TopLevel = True
                frm_client.ShowDialog()
            Else
                If idioma = "English" Then
                    MsgBox("The Account does not Exist", vbExclamation)
                Else
                    MsgBox("No Existe la Cuenta", vbExclamation)
                End If
            End If
        Catch ex As Exception
            ' Any failure returns False, so the caller, for example Button3, keeps the typed
            ' account in its text box.
            If rst_cli.State > 0 Then rst_cli.Close()
            MsgBox(ex.Message)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Add: creates the account typed in TextBox1 in cliente with its first partition "001", then
    ''' opens frm_client on it so its data can be filled in. An empty or already registered account
    ''' is refused with a message.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rst_cli As New ADODB.Recordset
        Try
            ' An empty account is refused before any query runs.
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter Account Number", vbExclamation)
                Else
                    MsgBox("Ingrese el número de Cuenta", vbExclamation)
                End If
                Exit Sub
            End If
            ' Refuses a duplicate: when cliente already has this account, nothing is inserted.
            rst_cli.Open(comando_sql("select cuenta from cliente where cuenta = ?", TextBox1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If rst_cli.EOF = False Then
                rst_cli.Close()
                If idioma = "English" Then
                    MsgBox("The Account Already Exists", vbExclamation)
                Else
                    MsgBox("La Cuenta ya está Ingresada", vbExclamation)
                End If
                Exit Sub
            End If
            rst_cli.Close()
            ' The station follows frm_client's rule: the monitor's station, or 0 when none is shown.
            Dim estacion As String = Frmmon.Label12.Text
            If estacion = "" Then estacion = "0"
            ' The cliente row is inserted first, then partition "001"; both bind TextBox1.Text as
            ' the account.
            comando_sql("insert into cliente (cuenta,estacion) values (?,?)", TextBox1.Text, estacion).Execute()
            ' Partition "001" starts with blank texts and 'False' flags, and intervalo holds
            ' midnight formatted with the machine's long time pattern, for example "00:00:00" or
            ' "12:00:00 AM" depending on regional settings.
            comando_sql("insert into particiones (num_part,particion,cuenta_mst,tabla,nom_cuenta,test,intervalo,telefono1,telefono2,telefono3,inactividad,llamada,sincronico,ctr_apertura) VALUES ('001','',?,'','','False',?,'','','','','False','False','False')", TextBox1.Text, FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)).Execute()
            If idioma = "English" Then
                ' The audit entry uses partition "001", and both its category and its action text
                ' follow the UI language.
                hist_aud(TextBox1.Text, "001", "CONFIGURATION CHANGE", "CREATING A NEW ACCOUNT", hora_mon & " - " & operador_trn & " - Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
            Else
                hist_aud(TextBox1.Text, "001", "CAMBIO CONFIGURACION", "CREACION NUEVA CUENTA", hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
            End If
            ' The list is refreshed and TextBox1 is cleared before frm_client opens, so the new
            ' account is already listed and the box is empty when the dialog closes.
            act_lv1()
            frm_client.carga_cuenta(TextBox1.Text)
            TextBox1.Text = ""
            frm_client.TopLevel = True
            frm_client.ShowDialog()
        Catch ex As Exception
            If rst_cli.State > 0 Then rst_cli.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Edit: opens frm_client on the account typed in TextBox2.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' An empty account is refused without a query; modif_cli handles accounts that do not
        ' exist.
        If TextBox2.Text = "" Then
            If idioma = "English" Then
                MsgBox("Enter Account Number", vbExclamation)
            Else
                MsgBox("Ingrese el número de Cuenta", vbExclamation)
            End If
            Exit Sub
        End If
        ' TextBox2 is cleared only when the account was found and frm_client was shown.
        If modif_cli(TextBox2.Text) = True Then
            TextBox2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Remove: after a Yes/No prompt, deletes the account typed in TextBox3 from cliente and its
    ''' partitions, users, zones, schedules, autotest, opening, closing and emergency number rows.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim rst_cli As New ADODB.Recordset
        Try
            If TextBox3.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter Account Number", vbExclamation)
                Else
                    MsgBox("Ingrese el número de Cuenta", vbExclamation)
                End If
                Exit Sub
            End If
            rst_cli.Open(comando_sql("select cuenta from cliente where cuenta = ?", TextBox3.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If rst_cli.EOF = True Then
                rst_cli.Close()
                If idioma = "English" Then
                    MsgBox("The Account does not Exist", vbExclamation)
                Else
                    MsgBox("No Existe la Cuenta", vbExclamation)
                End If
                Exit Sub
            End If
            rst_cli.Close()
            ' borra holds the MsgBoxResult of the Yes/No prompt; any answer other than Yes leaves
            ' every table untouched.
            Dim borra As Integer
            If idioma = "English" Then
                borra = MsgBox("You Want Delete Account", MsgBoxStyle.YesNo, "Delete Account")
            Else
                borra = MsgBox("Desea Eliminar la Cuenta", MsgBoxStyle.YesNo, "Borrar Cuenta")
            End If
            If borra = MsgBoxResult.Yes Then
                ' cliente is matched on cuenta, while the related tables are matched on
                ' cuenta_mst, which removes rows of every partition of the account.
                comando_sql("delete from cliente where cuenta = ?", TextBox3.Text).Execute()
                ' Only these fixed table names are joined into the SQL text; the account is still
                ' bound as a parameter in each statement.
                For Each tabla As String In New String() {"particiones", "usuarios", "zonas", "horario", "autotest", "apertura", "cierre", "emergentes"}
                    comando_sql("delete from " & tabla & " where cuenta_mst = ?", TextBox3.Text).Execute()
                Next
                If idioma = "English" Then
                    ' The partition is left empty because the whole account is removed.
                    hist_aud(TextBox3.Text, "", "CONFIGURATION CHANGE", "DELETE ACCOUNT", hora_mon & " - " & operador_trn & " - Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                Else
                    hist_aud(TextBox3.Text, "", "CAMBIO CONFIGURACION", "ELIMINA CUENTA", hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                End If
                TextBox3.Text = ""
                ' The list is refreshed only after the rows are deleted, so the removed account
                ' disappears from ListView1 and ComboBox2.
                act_lv1()
            End If
        Catch ex As Exception
            If rst_cli.State > 0 Then rst_cli.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' List tab: runs the listing chosen with the option buttons: general data (list_datos), the
    ''' account, label, mail and panel lists (list_cuentas), SMS (list_mensajes) and Telegram
    ''' (list_telegram).
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The checks run in this order and only the first match runs. When no listed option is
        ' checked, the button does nothing.
        If RadioButton7.Checked = True Then
            list_mensajes()
        ElseIf RadioButton8.Checked = True Then
            list_telegram()
        ElseIf RadioButton1.Checked = True Then
            list_datos()
        ElseIf RadioButton2.Checked Or RadioButton3.Checked Or RadioButton6.Checked Or RadioButton9.Checked Then
            list_cuentas()
        End If
    End Sub

End Class
