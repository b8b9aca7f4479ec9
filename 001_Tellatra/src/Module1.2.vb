' Shared state and helpers for a program that keeps its data in MySQL databases reached over ODBC.
' The module holds global connections and recordsets: server_rst supplies host, port, user and
' password from its current row, base_datver opens base_ver on information_schema, carga_db opens
' any other database with the same credentials, and database opens tellatra and loads its working
' tables into the numbered recordsets. The other routines build on that state: errors_log and
' hist_aud write to their own databases after checking information_schema, while sms_msj,
' Horario_dia and cuenta_deshabilitada query through dbs, and reporte_excel exports a recordset as
' an Excel XML file. So server_rst must be positioned first, then base_datver and database called,
' before the rest. Text is filtered by the valida_ family of functions and escaped by sql_txt
' before it is joined into SQL statements.
Imports ADODB
Imports System.IO

Module Module1

    ''' <summary>
    ''' Created once when the module loads and not recreated by database, which opens it on the
    ''' estaciones table; calling database again while this recordset is still open makes that Open
    ''' fail and the error is raised to the caller.
    ''' </summary>
    Public rst_est As New ADODB.Recordset
    Public rst_des_est As ADODB.Recordset
    Public var_estacion As String
    Public operador_trn As String
    Public total_evt As ADODB.Recordset
    ''' <summary>
    ''' Main connection to the tellatra database, opened by database through carga_db; Horario_dia,
    ''' sms_msj and cuenta_deshabilitada run their queries on it and expect it to be open already.
    ''' </summary>
    Public dbs As ADODB.Connection
    Public DBS1 As ADODB.Connection
    Public dbs_H, dbs_v, dbs_b, DBS_H1 As ADODB.Connection
    ''' <summary>
    ''' hora_mon and fecha_mon are the time and date written into the audit rows of hist_aud and the
    ''' SMS rows of sms_msj, so they must be set before those calls; they go into the SQL text
    ''' without sql_txt, so they must not contain a single quote.
    ''' </summary>
    Public hora_mon As String
    Public fecha_mon As String
    Public sql As Int32
    ''' <summary>
    ''' Must be open and positioned on the row that holds campo_srv, campo_port, campo_usr and
    ''' campo_psw, because base_datver and carga_db read those four fields from the current row to
    ''' build each ODBC connection string.
    ''' </summary>
    Public server_rst As New ADODB.Recordset
    ''' <summary>
    ''' database opens rst13 on this connection rather than on dbs, so serv_cn has to be open before
    ''' database runs, or that step fails and the error is raised to database's caller.
    ''' </summary>
    Public serv_cn As ADODB.Connection
    Public rst1 As ADODB.Recordset
    Public rst4 As ADODB.Recordset
    Public rst5 As ADODB.Recordset
    Public rst6 As ADODB.Recordset
    Public rst7 As ADODB.Recordset
    Public rst8 As ADODB.Recordset
    Public rst9 As ADODB.Recordset
    Public rst10 As ADODB.Recordset
    Public rst12 As ADODB.Recordset
    Public rst13 As ADODB.Recordset
    Public rst18 As ADODB.Recordset
    Public rst19 As ADODB.Recordset
    Public rst20 As ADODB.Recordset
    Public rst21 As ADODB.Recordset
    Public rst22 As ADODB.Recordset
    Public rst23 As ADODB.Recordset
    Public rst50 As ADODB.Recordset
    Public rst53 As ADODB.Recordset
    Public rst54 As ADODB.Recordset
    Public rst55 As ADODB.Recordset
    Public rst56 As ADODB.Recordset
    Public rst57 As ADODB.Recordset
    Public rst58 As ADODB.Recordset
    Public rst59 As ADODB.Recordset
    Public rst60 As ADODB.Recordset
    Public rst61 As ADODB.Recordset
    Public rst62 As ADODB.Recordset
    Public rst63 As ADODB.Recordset
    Public rst64 As ADODB.Recordset
    Public rst65 As ADODB.Recordset
    Public rst66 As ADODB.Recordset
    Public rst67 As ADODB.Recordset
    Public rst68 As ADODB.Recordset
    Public rst69 As ADODB.Recordset
    Public rst70 As ADODB.Recordset
    Public rst71 As ADODB.Recordset
    Public rst72 As ADODB.Recordset
    Public rst73 As ADODB.Recordset
    Public rst74 As ADODB.Recordset
    Public rst75 As ADODB.Recordset
    Public rst76 As ADODB.Recordset
    Public rst77 As ADODB.Recordset
    Public rst78 As ADODB.Recordset
    Public rst80 As ADODB.Recordset
    Public rst81 As ADODB.Recordset
    Public rst82 As ADODB.Recordset
    Public rst83 As ADODB.Recordset
    Public rst84 As ADODB.Recordset
    Public rst85 As ADODB.Recordset
    Public rst86 As ADODB.Recordset
    Public rst87 As ADODB.Recordset
    Public rst88 As ADODB.Recordset
    Public rst89 As ADODB.Recordset
    Public rst96 As ADODB.Recordset
    Public rst97 As ADODB.Recordset
    Public rst99 As ADODB.Recordset
    Public rst108 As ADODB.Recordset
    Public cuenta_tmp As String
    Public nm_empresa As String = ""
    Public est_num_opr As Integer = 0
    Public idioma As String = ""
    Public telefono As Boolean = False
    Public bt_cancel As Integer
    Public del_mn As Integer
    Public caption_mdi As String

    Public filtrar_evento As String = ""
    Public rst_recordatorio2 As New ADODB.Recordset
    ''' <summary>
    ''' Connection to MySQL's information_schema, opened by base_datver; errors_log, crear_basdat,
    ''' Existe and hist_aud query or execute through it, so base_datver must have succeeded before
    ''' they can do any work.
    ''' </summary>
    Public base_ver As New ADODB.Connection
    ''' <summary>
    ''' Shared recordset that hist_aud opens and closes on base_ver; if it is already open when
    ''' hist_aud runs, the Open fails and the whole audit write is skipped by hist_aud's Catch.
    ''' </summary>
    Public rs As New ADODB.Recordset

    ''' <summary>
    ''' Prepares a value for a single-quoted SQL string literal by doubling each backslash and each
    ''' single quote, matching MySQL's default escaping rules. Example: O'Neil\x becomes O''Neil\\x.
    ''' </summary>
    Private Function sql_txt(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Copies the text one character at a time and skips double quotes, ampersands, slashes,
    ''' backslashes, braces, square brackets, pipes and angle brackets; each GoTo jumps past the
    ''' append straight to Next. Example: a&lt;b&gt;&amp;"c" becomes abc. Empty input gives an empty
    ''' string.
    ''' </summary>
    Public Function valida_textbox(ByVal text As String)
        Dim max_length, i As Integer
        Dim new_text, carac As String
        new_text = ""
        For i = 1 To Len(text)
            carac = Mid(text, i, 1)
            If carac = """" Then
                GoTo proceso
            End If
            If carac = "&" Then
                GoTo proceso
            End If
            If carac = "/" Then
                GoTo proceso
            End If
            If carac = "\" Then
                GoTo proceso
            End If
            If carac = "{" Then
                GoTo proceso
            End If
            If carac = "}" Then
                GoTo proceso
            End If
            If carac = "[" Then
                GoTo proceso
            End If
            If carac = "]" Then
                GoTo proceso
            End If
            If carac = "|" Then
                GoTo proceso
            End If
            If carac = "<" Then
                GoTo proceso
            End If
            If carac = ">" Then
                GoTo proceso
            End If
            new_text = new_text & Mid(text, i, 1)
proceso:
        Next i
        valida_textbox = new_text
    End Function

    ''' <summary>
    ''' SendMessage delivers a message to a window handle and waits until it has been processed;
    ''' Sleep blocks the calling thread for the given number of milliseconds.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
    ''' <summary>
    ''' Writes one row to errors_hst in the errors_log database, but only when information_schema,
    ''' reached through base_ver, lists that schema; otherwise nothing is written. The date and time
    ''' come from Now as dd/MM/yyyy and HH:mm:ss. Failures, including a closed base_ver, are caught
    ''' and cleared after the recordset and the separate connection are closed, so a logging problem
    ''' is not raised to the caller.
    ''' </summary>
    Public Function errors_log(ByVal msg_error As String, ByVal campo_err As String) As Boolean
        Dim rs_err As New ADODB.Recordset
        Dim errors_con As New ADODB.Connection
        Try
            rs_err.Open("select schema_name from schemata WHERE schema_name = 'errors_log'", base_ver)
            If rs_err.EOF = False Then
                ' Opens its own connection instead of reusing dbs, so the insert goes to
                ' errors_log whichever database dbs is connected to.
                If carga_db(errors_con, "errors_log") = True Then
                    ' The message is first stripped by valida_textbox and then escaped by sql_txt,
                    ' so single quotes, which valida_textbox keeps, are still doubled; the event
                    ' text is only escaped.
                    errors_con.Execute("insert into errors_hst (fecha,hora,mensaje,evento) values ('" & Format(Now, "dd/MM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "','" & sql_txt(valida_textbox(msg_error)) & "','" & sql_txt(campo_err) & "')")
                End If
            End If
            ' The same cleanup appears in the Catch because there is no Finally; a State above
            ' zero means the object is still open and must be closed.
            If Not rs_err Is Nothing Then
                If rs_err.State > 0 Then
                    rs_err.Close()
                End If
                rs_err = Nothing
            End If
            If Not errors_con Is Nothing Then
                If errors_con.State > 0 Then
                    errors_con.Close()
                End If
                errors_con = Nothing
            End If
        Catch ex As Exception
            If Not rs_err Is Nothing Then
                If rs_err.State > 0 Then
                    rs_err.Close()
                End If
                rs_err = Nothing
            End If
            If Not errors_con Is Nothing Then
                If errors_con.State > 0 Then
                    errors_con.Close()
                End If
                errors_con = Nothing
            End If
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Removes only &lt; and &gt; so the text can sit inside a SpreadsheetML Data element;
    ''' ampersands are left in place for reporte_excel to escape afterwards. Example: 5&lt;6 &amp; 7
    ''' becomes 56 &amp; 7.
    ''' </summary>
    Public Function valida_textbox_excel(ByVal text As String)
        Dim max_length, i As Integer
        Dim new_text, carac As String
        new_text = ""
        For i = 1 To Len(text)
            carac = Mid(text, i, 1)
            If carac = "<" Then
                GoTo proceso
            End If
            If carac = ">" Then
                GoTo proceso
            End If
            new_text = new_text & Mid(text, i, 1)
proceso:
        Next i
        valida_textbox_excel = new_text
    End Function
    ''' <summary>
    ''' Replaces the shared connections and recordsets with new instances, opens tellatra and loads
    ''' the working tables. Some recordsets are created here but never opened.
    ''' </summary>
    Public Sub database()
        ' Any error jumps to L0 and is raised to the caller. Every recordset after the failing
        ' step stays unopened.
        On Error GoTo L0
        dbs = New ADODB.Connection
        Dim db_file As String
        dbs = New ADODB.Connection
        dbs_H = New ADODB.Connection
        dbs_b = New ADODB.Connection
        dbs_v = New ADODB.Connection
        DBS_H1 = New ADODB.Connection
        rst1 = New ADODB.Recordset
        rst4 = New ADODB.Recordset
        rst5 = New ADODB.Recordset
        rst6 = New ADODB.Recordset
        rst7 = New ADODB.Recordset
        rst8 = New ADODB.Recordset
        rst9 = New ADODB.Recordset
        rst10 = New ADODB.Recordset
        rst12 = New ADODB.Recordset
        rst13 = New ADODB.Recordset
        rst18 = New ADODB.Recordset
        rst19 = New ADODB.Recordset
        rst20 = New ADODB.Recordset
        rst21 = New ADODB.Recordset
        rst22 = New ADODB.Recordset
        rst23 = New ADODB.Recordset
        rst50 = New ADODB.Recordset
        rst53 = New ADODB.Recordset
        rst54 = New ADODB.Recordset
        rst55 = New ADODB.Recordset
        rst56 = New ADODB.Recordset
        rst57 = New ADODB.Recordset
        rst58 = New ADODB.Recordset
        rst59 = New ADODB.Recordset
        rst60 = New ADODB.Recordset
        rst61 = New ADODB.Recordset
        rst62 = New ADODB.Recordset
        rst63 = New ADODB.Recordset
        rst64 = New ADODB.Recordset
        rst65 = New ADODB.Recordset
        rst66 = New ADODB.Recordset
        rst67 = New ADODB.Recordset
        rst68 = New ADODB.Recordset
        rst69 = New ADODB.Recordset
        rst70 = New ADODB.Recordset
        rst71 = New ADODB.Recordset
        rst72 = New ADODB.Recordset
        rst73 = New ADODB.Recordset
        rst74 = New ADODB.Recordset
        rst75 = New ADODB.Recordset
        rst76 = New ADODB.Recordset
        rst77 = New ADODB.Recordset
        rst78 = New ADODB.Recordset
        rst80 = New ADODB.Recordset
        rst81 = New ADODB.Recordset
        rst82 = New ADODB.Recordset
        rst83 = New ADODB.Recordset
        rst84 = New ADODB.Recordset
        rst85 = New ADODB.Recordset
        rst86 = New ADODB.Recordset
        rst87 = New ADODB.Recordset
        rst88 = New ADODB.Recordset
        rst89 = New ADODB.Recordset
        rst96 = New ADODB.Recordset
        rst97 = New ADODB.Recordset
        rst99 = New ADODB.Recordset
        rst108 = New ADODB.Recordset
        ' This last assignment is the connection that carga_db opens; carga_db's result is not
        ' checked, so a failed open only shows up at the next Open, which then jumps to L0.
        dbs = New ADODB.Connection

        carga_db(dbs, "tellatra")
        ' Each table is opened with a dynamic cursor and optimistic locking, so code holding these
        ' recordsets can edit and update rows in place.
        rst_est.Open("select * from estaciones", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst1.Open("select * from apertura", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst4.Open("select * from autotest", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst5.Open("select * from cierre", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst6.Open("select * from ciudad", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst7.Open("select * from cliente", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst9.Open("select * from grupos", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst10.Open("select * from horario", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst12.Open("select * from particiones", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' rst13 reads registro through serv_cn while rst18 reads a table of the same name through
        ' dbs, so the two recordsets follow whichever database each connection points at.
        rst13.Open("select * from registro", serv_cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst18.Open("select * from registro", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst19.Open("select * from tablas", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' rst20, rst97 and rst96 each hold their own cursor over the same query, the first 300
        ' rows of temporales (MySQL LIMIT offset 0, count 300); rows beyond 300 are not loaded.
        rst20.Open("select * from temporales limit 0,300", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst97.Open("select * from temporales limit 0,300", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst96.Open("select * from temporales limit 0,300", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst21.Open("select * from tipos", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rst23.Open("select * from deshabilitada", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Exit Sub
L0:
        Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub
    ''' <summary>
    ''' Replaces base_ver with a new connection to the information_schema database, using the
    ''' current server_rst row and the MySQL ODBC 5.1 driver. Errors are cleared, so on failure
    ''' base_ver stays a new, closed connection, and the routines that use it then fail inside their
    ''' own Try blocks.
    ''' </summary>
    Public Sub base_datver()
        Try
            base_ver = New ADODB.Connection
            base_ver.Open("Driver={mysql odbc 5.1 driver}; Server=" & server_rst.Fields("campo_srv").Value & "; PORT=" & server_rst.Fields("campo_port").Value & "; Database=information_schema; UID=" & server_rst.Fields("campo_usr").Value & "; PWD=" & server_rst.Fields("campo_psw").Value, "", "")
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the given connection on database db_file with the same server, port, user and password
    ''' as base_datver. The connection is an object reference, so the caller's object is the one
    ''' that gets opened. Returns True on success and False on any error; calling it on a connection
    ''' that is already open also fails and returns False.
    ''' </summary>
    Public Function carga_db(ByVal conecction As ADODB.Connection, ByVal db_file As String) As Boolean
        Try
            conecction.Open("Driver={mysql odbc 5.1 driver}; Server=" & server_rst.Fields("campo_srv").Value & "; PORT=" & server_rst.Fields("campo_port").Value & "; Database=" & db_file & "; UID=" & server_rst.Fields("campo_usr").Value & "; PWD=" & server_rst.Fields("campo_psw").Value, "", "")
            carga_db = True
        Catch ex As Exception
            carga_db = False
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Runs CREATE DATABASE through base_ver with the name in backticks. Returns True when the
    ''' statement succeeds and False when it fails, for example because the database already exists
    ''' or base_ver is closed.
    ''' </summary>
    Public Function crear_basdat(ByVal base As ADODB.Connection, ByVal nom_base As String) As Boolean
        Try
            base_ver.Execute("create database `" & nom_base & "`;")
            crear_basdat = True
        Catch ex As Exception
            crear_basdat = False
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Checks information_schema.tables through base_ver for a table named La_Tabla inside schema
    ''' base; both values are escaped first. Returns False when there is no match and also when any
    ''' error occurs, such as base_ver being closed, so False does not prove the table is absent.
    ''' </summary>
    Public Function Existe(ByVal La_Tabla As String, ByVal base As String) As Boolean
        Dim rs As ADODB.Recordset
        Try
            Existe = False
            rs = New ADODB.Recordset
            rs.Open("select table_name,table_schema from tables WHERE table_name = '" & sql_txt(La_Tabla) & "' and table_schema = '" & sql_txt(base) & "'", base_ver)
            If rs.EOF = False Then
                Existe = True
            End If
            rs.Close()
            rs = Nothing
        Catch ex As Exception
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Looks for La_Tabla among the tables the provider reports for dbs_his_dat through OpenSchema,
    ''' comparing after UCase and Trim, so letter case and outer spaces do not matter. GetString
    ''' turns the whole schema rowset into text, with empty text for nulls, and splitting on tabs
    ''' yields its cells, which are compared one by one until the first match ends the loop. Errors
    ''' leave the result False.
    ''' </summary>
    Public Function Existe_acc(ByVal dbs_his_dat As ADODB.Connection, ByVal La_Tabla As String) As Boolean
        Dim ary_tab() As String
        Dim k As Integer
        Dim rs As ADODB.Recordset
        Try
            Existe_acc = False
            rs = New ADODB.Recordset
            rs = dbs_his_dat.OpenSchema(ADODB.SchemaEnum.adSchemaTables)
            If rs.EOF = False Then
                ary_tab = Split(rs.GetString(, , , , ""), vbTab)
                For k = 0 To UBound(ary_tab)
                    If Trim(UCase(ary_tab(k))) = Trim(UCase(La_Tabla)) Then
                        Existe_acc = True
                        Exit For
                    End If
                Next k
            End If
            rs.Close()
            rs = Nothing
        Catch ex As Exception
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Removes every space from the account text, so 12 34 becomes 1234; tabs and other whitespace
    ''' are kept.
    ''' </summary>
    Private Function val_cuenta(ByVal cuenta As String) As String
        Dim i As Int32
        Dim carac As String = ""
        Dim new_text As String = ""
        For i = 1 To Len(cuenta)
            carac = Mid(cuenta, i, 1)
            If carac <> " " Then
                new_text = new_text & carac
            End If
        Next i
        val_cuenta = new_text
    End Function
    ''' <summary>
    ''' Appends one audit row for an account to table historia in a per-month database, creating the
    ''' database and the table when they are missing. The database name is aud_ plus Now formatted
    ''' as Myyyy, with an unpadded month, so month 3 gives aud_3yyyy and month 12 gives aud_12yyyy.
    ''' The stored date and time come from fecha_mon and hora_mon, not from Now. Any failure is
    ''' caught and cleared after the connection is closed, so a missing audit row is not reported.
    ''' </summary>
    Public Sub hist_aud(ByVal cuenta As String, ByVal num_part As String, ByVal tipo As String, _
                        ByVal descripcion As String, ByVal comentario As String, ByVal operador As String)
        Dim dbs_his_aud As New ADODB.Connection
        Try
            ' Spaces are stripped before the value is escaped and stored in cuenta_mst.
            cuenta = val_cuenta(cuenta)
            Dim nom_tab As String
            nom_tab = "aud_" & Format(Now, "Myyyy")

            ' information_schema.schemata is queried through base_ver, using the shared rs, to see
            ' whether this month's database already exists.
            rs.Open("select schema_name from schemata WHERE schema_name = '" & nom_tab & "'", base_ver)
            If rs.EOF Then
                ' When creation fails the connection stays closed, so the Execute calls below
                ' throw and control passes to the Catch.
                If crear_basdat(base_ver, nom_tab) Then
                    carga_db(dbs_his_aud, nom_tab)
                End If
            Else
                carga_db(dbs_his_aud, nom_tab)
            End If
            rs.Close()
            ' IF NOT EXISTS lets this run on every call: the first call in a new month's database
            ' creates the table, and later calls leave it as it is.
            dbs_his_aud.Execute("CREATE TABLE if not exists historia (fecha  VARCHAR(255)  NULL,hora  TIME  NULL,tipo  VARCHAR(255)  NULL,descripcion  TEXT  NULL,comentario  TEXT  NULL,num_part  VARCHAR(255)  NULL,cuenta_mst  VARCHAR(255)  NULL,opr  VARCHAR(255)  NULL)")
            dbs_his_aud.Execute("insert into historia (cuenta_mst,fecha,hora,tipo,descripcion,num_part,comentario,opr) VALUES ('" & sql_txt(cuenta) & "','" & fecha_mon & "','" & hora_mon & "','" & sql_txt(tipo) & "','" & sql_txt(descripcion) & "','" & sql_txt(num_part) & "','" & sql_txt(comentario) & "','" & sql_txt(operador) & "')", , CommandTypeEnum.adCmdText)
            dbs_his_aud.Close()
            dbs_his_aud = Nothing
        Catch ex As Exception
            ' Only an open connection is closed here; a connection that never opened is left
            ' unchanged.
            If dbs_his_aud.State > 0 Then
                dbs_his_aud.Close()
                dbs_his_aud = Nothing
            End If
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Adds the hours and minutes of h2 to the hours and minutes of h1 on a fixed base day and
    ''' returns the time of day as a culture-formatted long time string; the seconds part of both
    ''' inputs is not read. Example: 10:45:00 plus 02:30:00 gives 13:15:00. A sum past midnight
    ''' wraps, so 23:00:00 plus 02:00:00 gives 01:00:00. h1 must have hours 0 to 23 and minutes 0 to
    ''' 59 or the DateTime constructor throws; non-numeric parts also throw.
    ''' </summary>
    Public Function SumarHoras(ByVal h1 As String, ByVal h2 As String) As String
        'h1 y h2 son string de HH:mm:ss
        Dim a As String() = h1.Split(New Char() {":"c})
        Dim b As String() = h2.Split(New Char() {":"c})
        Dim c As DateTime = New DateTime(1900, 1, 1, Int32.Parse(a(0)), Int32.Parse(a(1)), 0)
        c = c.AddHours(Int32.Parse(b(0)))
        c = c.AddMinutes(Int32.Parse(b(1)))
        Return c.ToLongTimeString()
    End Function
    ''' <summary>
    ''' Keeps, in order, each character that IsNumeric accepts on its own, and returns "0" when none
    ''' is kept. Example: AB-12 3 gives 123 and XYZ gives 0. The result is text, so leading zeros
    ''' survive: 007 stays 007. On Error Resume Next lets an error inside the loop skip that step
    ''' instead of raising.
    ''' </summary>
    Public Function Valor_Dev(ByVal Scode As String) As String
        'retorna solo los numeros de las cuentas
        On Error Resume Next
        Dim carac As String
        Dim Val_Dev_IsNo As String = ""
        Dim i As Integer
        For i = 1 To Len(Scode)
            carac = Mid(Scode, i, 1)
            If IsNumeric(Mid(Scode, i, 1)) Then
                Val_Dev_IsNo = Val_Dev_IsNo & carac
            End If
        Next i
        If Val_Dev_IsNo = "" Then
            Val_Dev_IsNo = 0
        End If
        Valor_Dev = Val_Dev_IsNo
    End Function
    ''' <summary>
    ''' Returns a new array whose element (i, j) is vValue(j, i), so an array with upper bounds 2
    ''' and 1 becomes one with upper bounds 1 and 2. vValue must be a two-dimensional array with
    ''' zero lower bounds, since both loops start at 0.
    ''' </summary>
    Private Function GetData(ByVal vValue) As Object
        'Rotar Rango de Celdas
        Dim i As Long, j As Long
        'declara variable para las columnas y filas del array en las cuales guardara los datos rotados Data(j, i)
        Dim Data(UBound(vValue, 2), UBound(vValue)) As Object
        For i = 0 To UBound(vValue, 2)
            For j = 0 To UBound(vValue)
                '    rota la matriz
                Data(i, j) = vValue(j, i)
            Next j
        Next i
        '   regresa el valor del array Data en el que guardo los datos rotados
        GetData = Data
    End Function
    ''' <summary>
    ''' Writes the recordset to file_nm as SpreadsheetML, an XML workbook format Excel opens, with a
    ''' single worksheet named Table1: a bold grey header row of field names followed by one row per
    ''' record. The file is overwritten, every cell is typed as String, and the recordset is left at
    ''' EOF afterwards. Errors are shown in a message box instead of being raised, which can leave a
    ''' partly written file.
    ''' </summary>
    Public Sub reporte_excel(ByVal rst3_ado As ADODB.Recordset, ByVal file_nm As String)
        Dim objReader As New System.IO.StreamWriter(file_nm, False)
        Dim size, longitud, a As Integer
        Dim aux, cadena As String
        Try
            objReader.WriteLine("<?xml version=""1.0""?>")
            objReader.WriteLine("<?mso-application progid=""Excel.Sheet""?>")
            objReader.WriteLine("<ss:Workbook xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")

            'Styles
            objReader.WriteLine("  <ss:Styles>")
            ' Style 1 is used by the header cells and style 2 by the data cells; the cells refer
            ' to them through ss:StyleID.
            objReader.WriteLine("    <ss:Style ss:ID=""1"">")
            objReader.WriteLine("      <ss:Font ss:Bold=""1""/>")
            objReader.WriteLine("      <ss:Alignment ss:Horizontal=""Center"" ss:Vertical=""Center"" ss:WrapText=""1""/>")
            objReader.WriteLine("      <ss:Interior ss:Color=""#C0C0C0"" ss:Pattern=""Solid""/>")
            objReader.WriteLine("    </ss:Style>")
            objReader.WriteLine("    <ss:Style ss:ID=""2"">")
            objReader.WriteLine("      <ss:Alignment ss:Vertical=""Center"" ss:WrapText=""1""/>")
            objReader.WriteLine("    </ss:Style>")
            objReader.WriteLine("  </ss:Styles>")
            'Worksheet options
            'Insert Worksheet name here
            objReader.WriteLine("<ss:Worksheet ss:Name=""Table1"">")
            objReader.WriteLine("  <ss:Table>")

            'writes the ColumnNames in bold
            longitud = rst3_ado.Fields.Count
            objReader.WriteLine("    <ss:Row>")
            For i As Integer = 1 To rst3_ado.Fields.Count
                ' Field names do not pass through valida_textbox_excel; only
                ' ampersands are escaped.
                objReader.WriteLine(String.Format("      <ss:Cell ss:StyleID=""1""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", Replace(rst3_ado.Fields.Item(i - 1).Name, "&", "&amp;")))
            Next i
            objReader.WriteLine("    </ss:Row>")
            size = rst3_ado.Fields.Count - 1

            'writes the Column data below the headers
            If ((rst3_ado.EOF) = False Or (rst3_ado.BOF) = False) Then
                rst3_ado.MoveFirst()
            End If
            Do While rst3_ado.EOF = False
                objReader.WriteLine("    <ss:Row>")
                For i As Integer = 0 To size
                    cadena = ""
                    ' A null value becomes a single space, so each row still has one cell per
                    ' field and the columns stay aligned under their headers.
                    If IsDBNull(rst3_ado.Fields(i).Value) = False Then
                        cadena = Format(valida_textbox_excel(rst3_ado.Fields(i).Value.ToString), "")
                    Else
                        cadena = " "
                    End If
                    ' Ampersands are escaped after valida_textbox_excel has removed < and >, so no
                    ' cell carries a raw <, > or &, and the escape is applied only once per value.
                    objReader.WriteLine(String.Format("      <ss:Cell ss:StyleID=""2""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", Replace(cadena, "&", "&amp;")))
                Next
                objReader.WriteLine("    </ss:Row>")
                rst3_ado.MoveNext()
            Loop

            'writes the end of XML file
            objReader.WriteLine("  </ss:Table>")
            objReader.WriteLine("</ss:Worksheet>")
            objReader.WriteLine("</ss:Workbook>")
            objReader.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
            Err.Clear()

        Finally
            ' Closing the writer here also releases the file handle when an error interrupted the
            ' writing.
            objReader.Close()
            objReader = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Looks up one schedule time for an account partition on the weekday of fecha. Weekday with
    ''' Monday as the first day gives 1 for Monday through 7 for Sunday, which picks the column
    ''' prefix lun, mar, mie, jue, vie, sab or dom; campo picks the suffix, Apertura1 ap1, Apertura2
    ''' ap2, Cierre1 ci1, Cierre2 ci2. Example: a Wednesday with Cierre1 reads mie_ci1. Only the
    ''' first matching horario row is read. Query errors are not caught.
    ''' </summary>
    Public Function Horario_dia(ByVal fecha As Date, ByVal cuenta_mst As String, ByVal num_part As String, ByVal campo As String) As String
        Dim weekday_mon As Int32
        Dim rshorario As New ADODB.Recordset
        Dim retorno As String
        ' Returned when there is no matching row, the value is null or empty, or campo is none of
        ' the four names, in which case no query runs.
        retorno = "00:00:00"
        ' Both keys are escaped once here and reused by every query below.
        cuenta_mst = sql_txt(cuenta_mst)
        num_part = sql_txt(num_part)
        weekday_mon = Weekday(fecha, FirstDayOfWeek.Monday)
        Select Case weekday_mon
            Case 1
                If campo = "Apertura1" Then
                    ' Open arguments 2 and 1 are adOpenDynamic and adLockReadOnly; each branch
                    ' closes the recordset before the function returns.
                    rshorario.Open("select lun_ap1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("lun_ap1").Value) = False Then
                            If rshorario.Fields("lun_ap1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("lun_ap1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Apertura2" Then
                    rshorario.Open("select lun_ap2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("lun_ap2").Value) = False Then
                            If rshorario.Fields("lun_ap2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("lun_ap2").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre1" Then
                    rshorario.Open("select lun_ci1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("lun_ci1").Value) = False Then
                            If rshorario.Fields("lun_ci1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("lun_ci1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre2" Then
                    rshorario.Open("select lun_ci2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("lun_ci2").Value) = False Then
                            If rshorario.Fields("lun_ci2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("lun_ci2").Value.ToString
                            End If
                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                End If

            ' Cases 2 to 7 repeat Monday's four branches with the prefixes mar, mie, jue, vie, sab
            ' and dom for Tuesday through Sunday, so a change to one day's logic has to be made in
            ' all seven cases.
            Case 2
                If campo = "Apertura1" Then
                    rshorario.Open("select mar_ap1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("mar_ap1").Value) = False Then
                            If rshorario.Fields("mar_ap1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("mar_ap1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Apertura2" Then
                    rshorario.Open("select mar_ap2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("mar_ap2").Value) = False Then
                            If rshorario.Fields("mar_ap2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("mar_ap2").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre1" Then
                    rshorario.Open("select mar_ci1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("mar_ci1").Value) = False Then
                            If rshorario.Fields("mar_ci1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("mar_ci1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre2" Then
                    rshorario.Open("select mar_ci2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("mar_ci2").Value) = False Then
                            If rshorario.Fields("mar_ci2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("mar_ci2").Value.ToString
                            End If
                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                End If

            Case 3
                If campo = "Apertura1" Then
                    rshorario.Open("select mie_ap1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("mie_ap1").Value) = False Then
                            If rshorario.Fields("mie_ap1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("mie_ap1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Apertura2" Then
                    rshorario.Open("select mie_ap2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("mie_ap2").Value) = False Then
                            If rshorario.Fields("mie_ap2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("mie_ap2").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre1" Then
                    rshorario.Open("select mie_ci1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("mie_ci1").Value) = False Then
                            If rshorario.Fields("mie_ci1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("mie_ci1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre2" Then
                    rshorario.Open("select mie_ci2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("mie_ci2").Value) = False Then
                            If rshorario.Fields("mie_ci2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("mie_ci2").Value.ToString
                            End If
                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                End If

            Case 4
                If campo = "Apertura1" Then
                    rshorario.Open("select jue_ap1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("jue_ap1").Value) = False Then
                            If rshorario.Fields("jue_ap1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("jue_ap1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Apertura2" Then
                    rshorario.Open("select jue_ap2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("jue_ap2").Value) = False Then
                            If rshorario.Fields("jue_ap2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("jue_ap2").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre1" Then
                    rshorario.Open("select jue_ci1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("jue_ci1").Value) = False Then
                            If rshorario.Fields("jue_ci1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("jue_ci1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre2" Then
                    rshorario.Open("select jue_ci2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("jue_ci2").Value) = False Then
                            If rshorario.Fields("jue_ci2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("jue_ci2").Value.ToString
                            End If
                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                End If

            Case 5
                If campo = "Apertura1" Then
                    rshorario.Open("select vie_ap1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("vie_ap1").Value) = False Then
                            If rshorario.Fields("vie_ap1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("vie_ap1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Apertura2" Then
                    rshorario.Open("select vie_ap2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("vie_ap2").Value) = False Then
                            If rshorario.Fields("vie_ap2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("vie_ap2").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre1" Then
                    rshorario.Open("select vie_ci1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("vie_ci1").Value) = False Then
                            If rshorario.Fields("vie_ci1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("vie_ci1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre2" Then
                    rshorario.Open("select vie_ci2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("vie_ci2").Value) = False Then
                            If rshorario.Fields("vie_ci2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("vie_ci2").Value.ToString
                            End If
                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                End If

            Case 6
                If campo = "Apertura1" Then
                    rshorario.Open("select sab_ap1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("sab_ap1").Value) = False Then
                            If rshorario.Fields("sab_ap1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("sab_ap1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Apertura2" Then
                    rshorario.Open("select sab_ap2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("sab_ap2").Value) = False Then
                            If rshorario.Fields("sab_ap2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("sab_ap2").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre1" Then
                    rshorario.Open("select sab_ci1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("sab_ci1").Value) = False Then
                            If rshorario.Fields("sab_ci1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("sab_ci1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre2" Then
                    rshorario.Open("select sab_ci2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("sab_ci2").Value) = False Then
                            If rshorario.Fields("sab_ci2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("sab_ci2").Value.ToString
                            End If
                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                End If

            Case 7
                If campo = "Apertura1" Then
                    rshorario.Open("select dom_ap1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("dom_ap1").Value) = False Then
                            If rshorario.Fields("dom_ap1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("dom_ap1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Apertura2" Then
                    rshorario.Open("select dom_ap2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("dom_ap2").Value) = False Then
                            If rshorario.Fields("dom_ap2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("dom_ap2").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre1" Then
                    rshorario.Open("select dom_ci1,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("dom_ci1").Value) = False Then
                            If rshorario.Fields("dom_ci1").Value.ToString <> "" Then
                                retorno = rshorario.Fields("dom_ci1").Value.ToString
                            End If

                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                ElseIf campo = "Cierre2" Then
                    rshorario.Open("select dom_ci2,cuenta_mst,num_part from horario where cuenta_mst = '" & cuenta_mst & "' and num_part = '" & num_part & "'", dbs, 2, 1)
                    If rshorario.EOF = False Then
                        If IsDBNull(rshorario.Fields("dom_ci2").Value) = False Then
                            If rshorario.Fields("dom_ci2").Value.ToString <> "" Then
                                retorno = rshorario.Fields("dom_ci2").Value.ToString
                            End If
                        End If
                    End If
                    rshorario.Close()
                    rshorario = Nothing
                End If

        End Select
        Horario_dia = retorno
    End Function
    ''' <summary>
    ''' Converts an H:mm:ss string to whole minutes, counting any non-zero seconds as one extra
    ''' minute, so it rounds up to the next minute. Example: 01:30:15 gives 60 + 30 + 1 = 91, and
    ''' 01:30:00 gives 90. The input must have three colon-separated integer parts; fewer parts
    ''' throw IndexOutOfRangeException and non-numeric parts throw FormatException. Hours are not
    ''' bounded, so 25:00:00 gives 1500.
    ''' </summary>
    Public Function convert_hora(ByVal tiempo As String) As Integer
        Dim a As String() = tiempo.Split(New Char() {":"c})
        Dim hora, minutos, segundos, cont_sec As Integer
        hora = Int32.Parse(a(0))
        minutos = Int32.Parse(a(1))
        segundos = Int32.Parse(a(2))
        hora = hora * 60
        ' One second and fifty-nine seconds both add exactly one minute.
        If segundos > 0 Then
            segundos = 1
        End If
        cont_sec = hora + minutos + segundos
        convert_hora = cont_sec
    End Function
    ''' <summary>
    ''' Queues one SMS row for the given port only when that port's puertoN, num_bitsN, pariedadN,
    ''' velocidadN and bitsN settings are all non-null and non-empty. The number goes into num_sms1,
    ''' and date and time come from fecha_mon and hora_mon. There is no Catch, so database errors
    ''' reach the caller.
    ''' </summary>
    Public Function sms_msj(ByVal cuenta As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal tipo As String, _
                                ByVal prioridad As String, ByVal codigo As String, ByVal descripcion As String, _
                                ByVal num_part As String, ByVal num_sms As String, ByVal puerto As String, ByVal url As String) As Boolean
        Dim rs_sms As ADODB.Recordset
        Dim tb_sms As String
        ' The target table is sms_msj_ followed by the port text, so port 2 writes to sms_msj_2.
        tb_sms = "sms_msj_" + puerto
        rs_sms = New ADODB.Recordset
        ' sms_conf is opened before the Try, so if this Open fails there is nothing for Finally to
        ' close and the error goes straight to the caller; only its first row is consulted.
        rs_sms.Open("select * from sms_conf", dbs, 2, 1)
        Try
        If rs_sms.EOF = False Then
            ' puerto is a string compared with an integer, so Visual Basic converts it to a
            ' number: "1" matches port 1, a number outside 1 to 4 inserts nothing, and non-numeric
            ' text throws InvalidCastException, after which Finally still closes sms_conf.
            If puerto = 1 Then
                If IsDBNull(rs_sms.Fields("puerto1").Value) = False Then
                    If rs_sms.Fields("puerto1").Value.ToString <> "" Then

                        If IsDBNull(rs_sms.Fields("puerto1").Value) = False AndAlso rs_sms.Fields("puerto1").Value.ToString <> "" Then
                            If IsDBNull(rs_sms.Fields("num_bits1").Value) = False AndAlso rs_sms.Fields("num_bits1").Value.ToString <> "" Then
                                If IsDBNull(rs_sms.Fields("pariedad1").Value) = False AndAlso rs_sms.Fields("pariedad1").Value.ToString <> "" Then
                                    If IsDBNull(rs_sms.Fields("velocidad1").Value) = False AndAlso rs_sms.Fields("velocidad1").Value.ToString <> "" Then
                                        If IsDBNull(rs_sms.Fields("bits1").Value) = False AndAlso rs_sms.Fields("bits1").Value.ToString <> "" Then
                                            dbs.Execute("insert into " & tb_sms & " (cuenta,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,url,num_sms1,fecha,hora) values ('" & _
                                                                   sql_txt(cuenta) & "','" & sql_txt(nom_cuenta) & "','" & sql_txt(particion) & "','" & sql_txt(tipo) & "','" & sql_txt(prioridad) & "','" & sql_txt(codigo) & "','" & sql_txt(descripcion) & "','" & sql_txt(num_part) & "','" & sql_txt(url) & "','" & sql_txt(num_sms) & "','" & fecha_mon & "','" & hora_mon & "')")
                                        End If
                                    End If
                                End If
                            End If
                        End If


                    End If
                End If

            ElseIf puerto = 2 Then
                ' Ports 2, 3 and 4 repeat the port 1 checks with their own numbered columns, and
                ' each branch carries its own copy of the same insert statement.
                If IsDBNull(rs_sms.Fields("puerto2").Value) = False Then
                    If rs_sms.Fields("puerto2").Value.ToString <> "" Then

                        If IsDBNull(rs_sms.Fields("puerto2").Value) = False AndAlso rs_sms.Fields("puerto2").Value.ToString <> "" Then
                            If IsDBNull(rs_sms.Fields("num_bits2").Value) = False AndAlso rs_sms.Fields("num_bits2").Value.ToString <> "" Then
                                If IsDBNull(rs_sms.Fields("pariedad2").Value) = False AndAlso rs_sms.Fields("pariedad2").Value.ToString <> "" Then
                                    If IsDBNull(rs_sms.Fields("velocidad2").Value) = False AndAlso rs_sms.Fields("velocidad2").Value.ToString <> "" Then
                                        If IsDBNull(rs_sms.Fields("bits2").Value) = False AndAlso rs_sms.Fields("bits2").Value.ToString <> "" Then
                                            dbs.Execute("insert into " & tb_sms & " (cuenta,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,url,num_sms1,fecha,hora) values ('" & _
                                                                   sql_txt(cuenta) & "','" & sql_txt(nom_cuenta) & "','" & sql_txt(particion) & "','" & sql_txt(tipo) & "','" & sql_txt(prioridad) & "','" & sql_txt(codigo) & "','" & sql_txt(descripcion) & "','" & sql_txt(num_part) & "','" & sql_txt(url) & "','" & sql_txt(num_sms) & "','" & fecha_mon & "','" & hora_mon & "')")
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    End If
                End If

            ElseIf puerto = 3 Then
                If IsDBNull(rs_sms.Fields("puerto3").Value) = False Then
                    If rs_sms.Fields("puerto3").Value.ToString <> "" Then
                        If IsDBNull(rs_sms.Fields("puerto3").Value) = False AndAlso rs_sms.Fields("puerto3").Value.ToString <> "" Then
                            If IsDBNull(rs_sms.Fields("num_bits3").Value) = False AndAlso rs_sms.Fields("num_bits3").Value.ToString <> "" Then
                                If IsDBNull(rs_sms.Fields("pariedad3").Value) = False AndAlso rs_sms.Fields("pariedad3").Value.ToString <> "" Then
                                    If IsDBNull(rs_sms.Fields("velocidad3").Value) = False AndAlso rs_sms.Fields("velocidad3").Value.ToString <> "" Then
                                        If IsDBNull(rs_sms.Fields("bits3").Value) = False AndAlso rs_sms.Fields("bits3").Value.ToString <> "" Then
                                            dbs.Execute("insert into " & tb_sms & " (cuenta,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,url,num_sms1,fecha,hora) values ('" & _
                                                                   sql_txt(cuenta) & "','" & sql_txt(nom_cuenta) & "','" & sql_txt(particion) & "','" & sql_txt(tipo) & "','" & sql_txt(prioridad) & "','" & sql_txt(codigo) & "','" & sql_txt(descripcion) & "','" & sql_txt(num_part) & "','" & sql_txt(url) & "','" & sql_txt(num_sms) & "','" & fecha_mon & "','" & hora_mon & "')")
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

            ElseIf puerto = 4 Then
                If IsDBNull(rs_sms.Fields("puerto4").Value) = False Then
                    If rs_sms.Fields("puerto4").Value.ToString <> "" Then

                        If IsDBNull(rs_sms.Fields("puerto4").Value) = False AndAlso rs_sms.Fields("puerto4").Value.ToString <> "" Then
                            If IsDBNull(rs_sms.Fields("num_bits4").Value) = False AndAlso rs_sms.Fields("num_bits4").Value.ToString <> "" Then
                                If IsDBNull(rs_sms.Fields("pariedad4").Value) = False AndAlso rs_sms.Fields("pariedad4").Value.ToString <> "" Then
                                    If IsDBNull(rs_sms.Fields("velocidad4").Value) = False AndAlso rs_sms.Fields("velocidad4").Value.ToString <> "" Then
                                        If IsDBNull(rs_sms.Fields("bits4").Value) = False AndAlso rs_sms.Fields("bits4").Value.ToString <> "" Then
                                            dbs.Execute("insert into " & tb_sms & " (cuenta,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,url,num_sms1,fecha,hora) values ('" & _
                                                                   sql_txt(cuenta) & "','" & sql_txt(nom_cuenta) & "','" & sql_txt(particion) & "','" & sql_txt(tipo) & "','" & sql_txt(prioridad) & "','" & sql_txt(codigo) & "','" & sql_txt(descripcion) & "','" & sql_txt(num_part) & "','" & sql_txt(url) & "','" & sql_txt(num_sms) & "','" & fecha_mon & "','" & hora_mon & "')")
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

            End If
        End If
        Finally
        ' Runs whether the insert succeeded or threw, so sms_conf is closed on both paths.
        rs_sms.Close()
        rs_sms = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Replaces each backslash with a forward slash, so dir\sub\a.txt becomes dir/sub/a.txt.
    ''' nuevo_txt starts as Nothing, so an empty input returns Nothing rather than an empty string,
    ''' and a Nothing input throws on texto.Length.
    ''' </summary>
    Public Function valida_path(ByVal texto As String) As String
        Dim i As Integer
        Dim nuevo_txt, carac As String
        For i = 1 To texto.Length
            carac = Mid(texto, i, 1)
            If carac = "\" Then
                carac = "/"
            End If
            nuevo_txt = nuevo_txt & carac
        Next
        valida_path = nuevo_txt
    End Function
    ''' <summary>
    ''' Keeps each character that compares at or above a space and at or below Chr(165), dropping
    ''' the rest. Under binary string comparison this removes control characters such as tab,
    ''' carriage return and line feed, which sort below the space. Empty input gives an empty
    ''' string.
    ''' </summary>
    Public Function valida_text_rep(ByVal text As String)
        Dim max_length, i As Integer
        Dim new_text, carac As String
        new_text = ""
        For i = 1 To Len(text)
            If Mid(text, i, 1) >= " " And Mid(text, i, 1) <= Chr(165) Then
                new_text = new_text & Mid(text, i, 1)
            End If
        Next i
        valida_text_rep = new_text
    End Function
    ''' <summary>
    ''' Turns each space into a plus sign, so a b c becomes a+b+c; like valida_path, it returns
    ''' Nothing for empty input because nuevo_txt is never initialized.
    ''' </summary>
    Public Function borra_space(ByVal texto As String) As String
        Dim i As Integer
        Dim nuevo_txt, carac As String
        For i = 1 To Len(texto)
            carac = Mid(texto, i, 1)
            If carac = " " Then
                nuevo_txt = nuevo_txt & "+"
            Else
                nuevo_txt = nuevo_txt & carac
            End If
        Next
        borra_space = nuevo_txt
    End Function
    ''' <summary>
    ''' Returns True when any open form has the same Name as _form, comparing names only; another
    ''' instance of the same form, or any form carrying that name, also counts, and the argument
    ''' itself need not be shown.
    ''' </summary>
    Friend Function CheckForm(ByVal _form As Form) As Boolean
        Dim frm As Form
        For Each frm In Application.OpenForms
            If frm.Name = _form.Name Then
                Return True
            End If
        Next frm
        Return False
    End Function
    ''' <summary>
    ''' Drops double and single quotes and keeps everything else, so cam "1" 'a' becomes cam 1 a.
    ''' </summary>
    Public Function valida_textbox_cam_ip(ByVal text As String)
        Dim max_length, i As Integer
        Dim new_text, carac As String
        new_text = ""
        For i = 1 To Len(text)
            carac = Mid(text, i, 1)
            If carac = """" Then
                GoTo proceso
            End If
            If carac = "'" Then
                GoTo proceso
            End If
            new_text = new_text & Mid(text, i, 1)
proceso:
        Next i
        valida_textbox_cam_ip = new_text
    End Function
    ''' <summary>
    ''' True when at least one row in deshabilitada has this cuenta_mst, matched after escaping. The
    ''' result is set to False before the Try, so any error, such as dbs being closed, also yields
    ''' False and is not raised.
    ''' </summary>
    Public Function cuenta_deshabilitada(ByVal cuenta_mst As String) As Boolean
        Dim rsd_h As New ADODB.Recordset
        cuenta_deshabilitada = False
        Try
            rsd_h.Open("select cuenta_mst from deshabilitada where cuenta_mst = '" & sql_txt(cuenta_mst) & "'", dbs, 2, 1)
            If rsd_h.EOF = False Then
                rsd_h.Close()
                rsd_h = Nothing
                cuenta_deshabilitada = True
                Exit Function
            Else
                rsd_h.Close()
                rsd_h = Nothing
                cuenta_deshabilitada = False
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Makes sure the reports database exists under c:\temp_tellatra, copying it once from the user's
    ''' AppData tellatra folder. Returns False and shows the error if the copy fails.
    ''' </summary>
    Public Function file_exist_db() As Boolean
        Dim file_db_excel As String
        Try
            If Directory.Exists("c:\temp_tellatra") = False Then
                Directory.CreateDirectory("c:\temp_tellatra")
            End If
            ' An existing file is accepted as it is and never refreshed from AppData; File.Copy
            ' below does not overwrite, so this check also keeps it from throwing when the file is
            ' already there.
            If File.Exists("c:\temp_tellatra\dbs_reports.mdb") = True Then
                file_exist_db = True
                Exit Function
            End If
            ' The source is dbs_reports.mdb in the tellatra folder under the current user's
            ' roaming application data; if it is missing, File.Copy throws into the Catch.
            file_db_excel = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\tellatra\dbs_reports.mdb"
            File.Copy(file_db_excel, "c:\temp_tellatra\dbs_reports.mdb")
            file_exist_db = True
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Function
End Module
