' Moves alarm events for the monitoring form between the pending table temporales, a history
' database that changes each month, and the on-screen list ListView1. temp_dat adds pending
' events. elim_tmp archives the matching rows through reg_lv1_tmp and hist_dat, then deletes them.
' elim_lv1_tmp drops list items whose indice is no longer pending. hist_dat finds or creates the
' schema for the current month, makes sure the per-account table and its columns exist, and
' inserts through cmd_param, sharing the connections dbs and base_ver and the form's labels with
' the other methods.
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports ADODB
Imports System.Threading
Imports System.Drawing.Printing
Imports System.Reflection.Missing
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a text command on con with one positional adVarChar input parameter per value, in
    ''' argument order, so the number of values must match the ? markers in sql.
    ''' </summary>
    Private Function cmd_param(ByVal con As ADODB.Connection, ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = con
        cmd.CommandText = sql
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        For Each valor As String In valores
            ' Appending "" turns Nothing into an empty string. The size is at least 1, so an empty
            ' value still yields a valid parameter: "" gets size 1 and "0042" size 4.
            Dim texto As String = valor & ""
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, texto.Length), texto))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Archiving runs before deleting. If reg_lv1_tmp raises, control jumps to the Catch and the
    ''' delete is skipped, so those rows stay pending. prioridad is accepted but not used.
    ''' </summary>
    Friend Sub elim_tmp(ByVal cuenta_mst As String, ByVal num_part As String, ByVal prioridad As Integer, ByVal nom_cuenta As String, ByVal particion As String, ByVal codigo1 As String, ByVal codigo2 As String)

        Try

            reg_lv1_tmp(cuenta_mst, num_part, particion, nom_cuenta, codigo1, codigo2)

            ' AND binds tighter than OR, so this removes rows of this account and partition whose
            ' code is codigo1 or codigo2. With an empty codigo2, the second branch matches only
            ' rows whose code is an empty string.
            cmd_param(dbs, "delete from temporales where cuenta_mst = ? and num_part = ? and codigo = ? or cuenta_mst = ? and num_part = ? and codigo = ?", cuenta_mst, num_part, codigo1, cuenta_mst, num_part, codigo2).Execute()

        Catch ex As Exception
            MsgBox(ex.Message + " - Elim_Tmp")
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Copies each pending row for codigo1, then for codigo2 if one is given, into history. Each
    ''' copy gets a comment built from hora_mon and operador_trn. hist_dat catches its own errors,
    ''' so only errors from the query or from the CInt and CDate conversions reach Salir and go back
    ''' to the caller.
    ''' </summary>
    Public Sub reg_lv1_tmp(ByVal cuenta_mst As String, ByVal num_part As String, ByVal particion As String, ByVal nom_cuenta As String, ByVal codigo1 As String, ByVal codigo2 As String)
        Dim rst As New ADODB.Recordset
        On Error GoTo Salir
        ' Rows are matched by account, partition and code. Any null field makes CInt or CDate fail
        ' and ends the copy at Salir, while rows already copied stay in history.
        rst.Open(cmd_param(dbs, "select * from temporales where cuenta_mst = ? and num_part = ? and codigo = ?", cuenta_mst, num_part, codigo1), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        Do Until rst.EOF
            hist_dat(rst.Fields("cuenta_mst").Value.ToString, rst.Fields("num_part").Value.ToString, rst.Fields("codigo").Value.ToString, rst.Fields("tipo").Value.ToString, CInt(rst.Fields("prioridad").Value.ToString), rst.Fields("descripcion").Value.ToString, rst.Fields("nom_cuenta").Value.ToString, rst.Fields("particion").Value.ToString, CDate(rst.Fields("hora").Value.ToString), CDate(rst.Fields("fecha").Value.ToString), hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", rst.Fields("receptor").Value.ToString, rst.Fields("linea").Value.ToString)

            rst.MoveNext()

        Loop

        rst.Close()

        ' An empty codigo2 means a single code, and the second query is skipped.
        If codigo2 = "" Then

        Else

            rst.Open(cmd_param(dbs, "select * from temporales where cuenta_mst = ? and num_part = ? and codigo = ?", cuenta_mst, num_part, codigo2), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            Do Until rst.EOF
                hist_dat(rst.Fields("cuenta_mst").Value.ToString, rst.Fields("num_part").Value.ToString, rst.Fields("codigo").Value.ToString, rst.Fields("tipo").Value.ToString, CInt(rst.Fields("prioridad").Value.ToString), rst.Fields("descripcion").Value.ToString, rst.Fields("nom_cuenta").Value.ToString, rst.Fields("particion").Value.ToString, CDate(rst.Fields("hora").Value.ToString), CDate(rst.Fields("fecha").Value.ToString), hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", rst.Fields("receptor").Value.ToString, rst.Fields("linea").Value.ToString)

                rst.MoveNext()

            Loop

            rst.Close()

        End If
        rst = Nothing
        Exit Sub
Salir:
        ' Number, source and description are saved first because Err.Clear resets them. The
        ' recordset is then closed, and the same error is raised again so elim_tmp's Catch sees
        ' it.
        Dim num_err As Integer = Err.Number
        Dim fuente_err As String = Err.Source
        Dim desc_err As String = Err.Description
        If rst.State > 0 Then rst.Close()
        Err.Clear()
        Err.Raise(num_err, fuente_err, desc_err)
    End Sub

    ''' <summary>
    ''' Runs on its own thread. While bloq_lv is 0 it hands the form and ListView1 to the delegate
    ''' helper. It then waits two seconds and starts a fresh thread running this same method, so the
    ''' work repeats about every two seconds with one new thread per round.
    ''' </summary>
    Public Sub elim_lv1()

        If bloq_lv = 0 Then

            delegates_elimina_lv.elimina_lv.elimina_lv.apendtext(Me, ListView1)

        End If

        Thread.Sleep(2000)
        inicia_elim_lv()

    End Sub

    Private Sub inicia_elim_lv()
        Try
            ' The new thread replaces the reference held in thread_elimina_lv. If starting it
            ' fails, the error is cleared silently and the repeating cycle stops.
            thread_elimina_lv = New Thread(AddressOf elim_lv1)
            thread_elimina_lv.Start()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub


    ''' <summary>
    ''' Any error jumps to Salir, which closes the recordset and clears the error without raising,
    ''' so a failed pass only leaves the list partly pruned.
    ''' </summary>
    Public Sub elim_lv1_tmp()
        On Error GoTo Salir
        Dim i As Integer
        Dim codigo As Long
        Dim rst As New ADODB.Recordset
        ' All pending rows are loaded. A list item whose indice is not among them
        ' is removed.
        rst.Open("select * from temporales", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

b:
        If ListView1.Items.Count > 0 Then

            For i = 0 To ListView1.Items.Count - 1

                ' SubItem 9 of each item holds the indice. Assigning it to a Long means
                ' non-numeric text raises and ends the pass at Salir.
                codigo = ListView1.Items(i).SubItems(9).Text
                ' Each search starts from the first record. MoveFirst is skipped on an empty
                ' recordset, where it would fail; there Find leaves EOF true, so every item is
                ' removed.
                If Not (rst.BOF And rst.EOF) Then rst.MoveFirst()
                ' Find leaves the cursor at EOF when no row matches, which marks the item as no
                ' longer pending.
                rst.Find("indice = '" & codigo & "'", 0, ADODB.SearchDirectionEnum.adSearchForward)

                If rst.EOF Then

                    ' Removing an item shortens the list and shifts later indexes, so the scan
                    ' restarts at index 0. For example, with five items and item 2 removed, the
                    ' scan starts over on four items. A full pass with no removal ends the loop.
                    ListView1.Items(i).Remove()
                    GoTo b
                End If

            Next i

        End If

        rst.Close()

        rst = Nothing

        Exit Sub
Salir:
        If rst.State > 0 Then

            rst.Close()
            rst = Nothing

        End If

        Err.Clear()

    End Sub

    ''' <summary>
    ''' Keeps only letters, digits, underscore and dollar sign, in their original order, so the
    ''' account can be placed in a table name. "12-34 A" becomes "1234A", and an empty or all-symbol
    ''' input gives "". IsLetterOrDigit also accepts non-ASCII letters.
    ''' </summary>
    Private Function val_cuenta(ByVal cuenta As String) As String

        Dim i As Integer
        Dim char_val As String = ""
        Dim val_cue As String
        Dim cuenta_val As String = ""

        For i = 1 To Len(cuenta)
            char_val = Mid(cuenta, i, 1)

            If Char.IsLetterOrDigit(char_val, 0) OrElse char_val = "_" OrElse char_val = "$" Then

                cuenta_val = cuenta_val & char_val

            End If

        Next i
        val_cue = cuenta_val

        Return val_cue

    End Function

    ''' <summary>
    ''' Writes one row to table t_&lt;account&gt;historia in the schema for the current month. Date
    ''' and time are stored as dd/MM/yyyy and HH:mm:ss strings. Errors are shown in a message box
    ''' and not passed to the caller.
    ''' </summary>
    Public Sub hist_dat(ByVal cuenta As String, ByVal num_part As String, ByVal codigo As String, ByVal tipo As String, ByVal prioridad As Integer, ByVal descripcion As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal hora_base As Date, ByVal fecha_base As Date, ByVal comentario As String, ByVal receptor As String, ByVal linea As String)

        Dim fecha As String = Format(fecha_base, "dd/MM/yyyy")
        Dim hora As String = Format(hora_base, "HH:mm:ss")
        Dim dbn As ADODB.Connection

        If rst55.State > 0 Then rst55.Close()
        dbn = New Connection

        Try

            cuenta = val_cuenta(cuenta)
            ' "Myyyy" writes the month without a leading zero before the four-digit year. Month 3
            ' gives hst_3 followed by the year; month 11 gives hst_11 followed by the year.
            Dim baseh As String = "hst_" & Format(Now(), "Myyyy")
            Dim rs As ADODB.Recordset = Nothing
            Dim intentos As Integer = 0

b:
            Try
                rs = New ADODB.Recordset

                ' Queries schemata on base_ver to see whether the monthly schema exists. If it
                ' does not, crear_basdat creates it, and dbn is opened only when that returns
                ' True. Otherwise dbn stays closed and the CREATE TABLE below fails into the outer
                ' Catch.
                rs.Open("select schema_name from schemata WHERE schema_name = '" & baseh & "'", base_ver)

                If rs.EOF = True Then

                    If crear_basdat(base_ver, baseh) = True Then

                        carga_db(dbn, baseh)

                    End If

                Else

                    carga_db(dbn, baseh)

                End If

                rs.Close()
                rs = Nothing

            Catch ex As Exception
                If rs Is Nothing = False Then

                    If rs.State > 0 Then
                        rs.Close()
                    Else
                        rs = Nothing
                    End If

                End If

                Err.Clear()

                If base_ver Is Nothing = False Then
                    If base_ver.State > 0 Then
                        base_ver.Close()
                    Else
                        base_ver = Nothing
                    End If
                End If

                ' On a failure the checking connection is rebuilt and the check starts once more;
                ' a second failure goes to the outer Catch.
                base_datver()
                intentos += 1
                If intentos > 1 Then Throw
                GoTo b
            End Try

            ' "if not exists" leaves an existing table unchanged. The ALTER statements that follow
            ' therefore add columns to older tables; each one fails when its column already
            ' exists, and that error is ignored.
            dbn.Execute("CREATE TABLE if not exists t_" & cuenta & "historia (fecha  VARCHAR(255)  NULL,hora  TIME  NULL,fecha_d  VARCHAR(255)   NULL,hora_d  TIME   NULL,hora_ap1  TIME   NULL,hora_ap2  TIME   NULL,hora_ci1  TIME   NULL,hora_ci2  TIME   NULL,nombre  VARCHAR(255)  NULL,particion  VARCHAR(255)  NULL,tipo  VARCHAR(255)  NULL,codigo  VARCHAR(255)  NULL,descripcion  VARCHAR(1000)  NULL,comentario  text  NULL,num_part  VARCHAR(255)  NULL,cuenta_mst  VARCHAR(255)  NULL,prioridad  VARCHAR(255)  NULL,receptor  VARCHAR(5)  NULL,linea  VARCHAR(5)  NULL,opr  VARCHAR(255)  NULL)")

            Try

                dbn.Execute("alter table t_" & cuenta & "historia  add receptor VARCHAR(5) NULL")

            Catch ex As Exception

            End Try

            Try

                dbn.Execute("alter table t_" & cuenta & "historia  add linea VARCHAR(5) NULL")

            Catch ex As Exception

            End Try


            Try

                dbn.Execute("alter table t_" & cuenta & "historia  add hora_ap1 VARCHAR(5) NULL")

            Catch ex As Exception

            End Try

            Try

                dbn.Execute("alter table t_" & cuenta & "historia  add hora_ap2 VARCHAR(5) NULL")

            Catch ex As Exception

            End Try

            Try

                dbn.Execute("alter table t_" & cuenta & "historia  add hora_ci1 VARCHAR(5) NULL")

            Catch ex As Exception

            End Try

            Try

                dbn.Execute("alter table t_" & cuenta & "historia  add hora_ci2 VARCHAR(5) NULL")

            Catch ex As Exception

            End Try

            ' Only the filtered account goes into the table name; every value goes through
            ' parameters. cuenta_mst receives the filtered account, hora_d and fecha_d receive
            ' hora_mon and fecha_mon, and opr receives Label3's text.
            cmd_param(dbn, "insert into t_" & cuenta & "historia (cuenta_mst,fecha,prioridad,hora,nombre,particion,tipo,codigo,descripcion,num_part,hora_d,fecha_d,comentario,opr,receptor,linea) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cuenta, fecha, CStr(prioridad), hora, nom_cuenta, particion, tipo, codigo, descripcion, num_part, hora_mon, fecha_mon, comentario, Me.Label3.Text, receptor, linea).Execute()

            dbn.Close()
            dbn = Nothing

        Catch ex As Exception
            If dbn.State > 0 Then dbn.Close() : dbn = Nothing
            ' The retry runs once before the message is shown; a failed retry does not nest
            ' another hist_dat call.
            If Not hist_reintento Then
                ' The flag is set before the nested call so that call sees it, and Finally clears
                ' it so the next independent hist_dat call can retry again.
                hist_reintento = True
                Try
                    re_hist_dat(cuenta, num_part, codigo, tipo, prioridad, descripcion, nom_cuenta, particion, hora_base, fecha_base, comentario, receptor, linea)
                Finally
                    hist_reintento = False
                End Try
            End If
            MsgBox(ex.Message + " - Hist_Dat")
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' ThreadStatic gives each thread its own flag, starting False, so a retry running on one
    ''' thread does not suppress retries on another.
    ''' </summary>
    <ThreadStatic()> Private Shared hist_reintento As Boolean

    Private Sub re_hist_dat(ByVal cuenta As String, ByVal num_part As String, ByVal codigo As String, ByVal tipo As String, ByVal prioridad As Integer, ByVal descripcion As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal hora_d As Date, ByVal fecha_d As Date, ByVal comentario As String, ByVal receptor As String, ByVal linea As String)
        ' Passes every argument unchanged to hist_dat; the flag set by the caller limits it to one
        ' retry.
        hist_dat(cuenta, num_part, codigo, tipo, prioridad, descripcion, nom_cuenta, particion, hora_d, fecha_d, comentario, receptor, linea)
    End Sub

    ''' <summary>
    ''' Logs an operator start event to history in the language chosen by idioma, then queues a
    ''' frame in receiber_serial. If rst12 holds a row for account 0000, that row's account,
    ''' partition, name and partition number are used; otherwise fixed system values are used.
    ''' </summary>
    Public Sub in_opr()

        Try
            ' Requery refreshes rst12 and puts the cursor on the first record, so Find searches
            ' current rows from the start.
            rst12.Requery()
            rst12.Find("cuenta_mst = '0000'", , ADODB.SearchDirectionEnum.adSearchForward)

            If rst12.EOF = True Then

                If idioma = "English" Then

                    ' fecha_mon must match dd/MM/yyyy. A mismatch throws into the Catch before the
                    ' frame is queued.
                    hist_dat("0000", "001", "INOP", "START OPERATOR", "9", Me.Label3.Text & " - " & Me.Label4.Text, "MONITORING SYSTEM", "MAINTENANCE", hora_mon, Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), hora_mon & " - " & operador_trn & " - Automatic Registration System", "0", "0")

                Else

                    hist_dat("0000", "001", "INOP", "INICIO DE OPERADOR", "9", Me.Label3.Text & " - " & Me.Label4.Text, "SISTEMA DE MONITOREO", "MANTENIMIENTO", hora_mon, Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", "0", "0")

                End If

            Else

                If idioma = "English" Then

                    hist_dat(rst12.Fields("cuenta_mst").Value.ToString, rst12.Fields("num_part").Value.ToString, "INOP", "START OPERATOR", "9", Me.Label3.Text & " - " & Me.Label4.Text, rst12.Fields("nom_cuenta").Value.ToString, rst12.Fields("particion").Value.ToString, hora_mon, Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), hora_mon & " - " & operador_trn & " - Automatic Registration System", "0", "0")

                Else

                    hist_dat(rst12.Fields("cuenta_mst").Value.ToString, rst12.Fields("num_part").Value.ToString, "INOP", "INICIO DE OPERADOR", "9", Me.Label3.Text & " - " & Me.Label4.Text, rst12.Fields("nom_cuenta").Value.ToString, rst12.Fields("particion").Value.ToString, hora_mon, Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", "0", "0")

                End If

            End If

            ' The frame ends with character code 20 and is queued as type 1 on channel ESTACION.
            Dim trama As String = "S100[#0000|NINOP]" & Chr(20)

            dbs.Execute("insert into receiber_serial (trama,tipo,canal) values ('" & trama & "','1','ESTACION')")

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Like hist_dat, but writes to the "bit_" monthly schema with an estacion column. There is no
    ''' reconnect, no retry and no message: errors are cleared silently. fecha is stored as CStr of
    ''' the date and hora in long-time format.
    ''' </summary>
    Public Sub bitc_dat_e(ByVal cuenta As String, ByVal num_part As String, ByVal codigo As String, ByVal tipo As String, ByVal prioridad As Integer, ByVal descripcion As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal comentario As String, ByVal hora_d As Date, ByVal fecha_d As Date, ByVal estacion As String)

        If rst55.State > 0 Then rst55.Close()
        Dim dbn As New ADODB.Connection

        Try

            cuenta = val_cuenta(cuenta)
            Dim baseh As String = "bit_" & Format(Now(), "Myyyy")

            ' Uses the form-level rs and base_ver as they are, without rebuilding base_ver the way
            ' hist_dat does.
            rs.Open("select schema_name from schemata WHERE schema_name = '" & baseh & "'", base_ver)

            If rs.EOF = True Then

                If crear_basdat(base_ver, baseh) = True Then

                    carga_db(dbn, baseh)

                End If

            Else

                carga_db(dbn, baseh)

            End If

            rs.Close()
            dbn.Execute("CREATE TABLE if not exists t_" & cuenta & "historia (fecha  VARCHAR(255) NULL,hora  TIME  NULL,nombre  VARCHAR(255)  NULL,particion  VARCHAR(255)  NULL,tipo  VARCHAR(255)  NULL,codigo  VARCHAR(255)  NULL,descripcion  VARCHAR(1000)  NULL,comentario  VARCHAR(1000)  NULL,num_part  VARCHAR(255)  NULL,cuenta_mst  VARCHAR(255)  NULL,prioridad  VARCHAR(255)  NULL,estacion  VARCHAR(15)  NULL,opr  VARCHAR(255)  NULL)")
            cmd_param(dbn, "INSERT INTO t_" & cuenta & "historia (cuenta_mst,fecha,prioridad,hora,nombre,particion,tipo,codigo,descripcion,num_part,comentario,estacion,opr) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?)", cuenta, CStr(fecha_d), CStr(prioridad), FormatDateTime(hora_d, DateFormat.LongTime), nom_cuenta, particion, tipo, codigo, descripcion, num_part, comentario, estacion, Me.Label3.Text).Execute()
            dbn.Close()
            dbn = Nothing

        Catch ex As Exception
            If dbn.State > 0 Then dbn.Close() : dbn = Nothing

            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one pending event into temporales. num_est is stored in the color column and
    ''' prioridad is sent as text.
    ''' </summary>
    Public Sub temp_dat(ByVal cuenta As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal tipo As String, ByVal prioridad As Integer, ByVal codigo As String, ByVal descripcion As String, ByVal num_part As String, ByVal num_est As String, ByVal fecha As String, ByVal hora As String, ByVal procedimiento As String, ByVal receptor As String, ByVal linea As String)
        Dim fecha_ahora1 As Date
        Dim hora_ahora1 As Date

        Try
            ' The date is read as dd/MM/yyyy and the time with the current culture. An unparseable
            ' date or time shows a message, and nothing is inserted.
            fecha_ahora1 = Date.ParseExact(fecha, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture)
            ' FormatDateTime returns a time string, which converts back to a Date carrying only
            ' the time of day. Only that time part is used by the HH:mm:ss format at insert.
            hora_ahora1 = FormatDateTime(CDate(hora), DateFormat.LongTime)

            cmd_param(dbs, "INSERT INTO temporales (fecha,hora,cuenta_mst,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,color,procedimiento,receptor,linea) VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?)", Format(fecha_ahora1, "dd/MM/yyyy"), Format(hora_ahora1, "HH:mm:ss"), cuenta, nom_cuenta, particion, tipo, CStr(prioridad), codigo, descripcion, num_part, num_est, procedimiento, receptor, linea).Execute()

        Catch ex As Exception
            MsgBox(ex.Message + " - Eventos Temporales", MsgBoxStyle.Information)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the particion of the first row found for the account, or a not-found text in the
    ''' language chosen by idioma, so callers must check for both texts. Query errors are not caught
    ''' here and reach the caller.
    ''' </summary>
    Friend Function busca_part1(ByVal cuenta As String) As String
        Dim rst_11 As New ADODB.Recordset
        rst_11.Open(cmd_param(dbs, "select * from particiones where cuenta_mst = ?", cuenta), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If rst_11.EOF = True Then

            If idioma = "English" Then

                busca_part1 = "NO FOUND"

            Else

                busca_part1 = "NO ENCONTRADO"

            End If

        Else

            busca_part1 = CStr(rst_11.Fields("particion").Value.ToString)

        End If

        rst_11.Close()
        rst_11 = Nothing

    End Function

End Class
