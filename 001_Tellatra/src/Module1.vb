Imports ADODB

''' <summary>
''' Shared state for the whole program lives in public module fields, so every form and background
''' thread reads and replaces the same connections, recordsets and monitoring date/time values;
''' anything that reassigns one of them changes it for every other caller.
''' </summary>
Module Module1


    ''' <summary>
    ''' Win32 SendMessageA from user32, callable by any form to send a window message to a handle.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Win32 Sleep from kernel32: blocks the calling thread for the given number of milliseconds.
    ''' </summary>
    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
    Public rst_des_est As ADODB.Recordset
    'Variables de consulta de autorizacion
    Public var_estacion As String
    ''' <summary>
    ''' Operator name that hist_dat and hist_dat_id write into the opr column of every event-history
    ''' row, so it must be set before events are stored.
    ''' </summary>
    Public operador_trn As String
    Public threas_hist_dat As System.Threading.Thread
    Public total_evt As ADODB.Recordset
    ''' <summary>
    ''' Main application connection: Horario_dia, database, sms_msj, cuenta_deshabilitada and the
    ''' centro de costos lookup in the history writers all run their queries through it, so it must
    ''' be open before any of them is called.
    ''' </summary>
    Public dbs As ADODB.Connection
    Public DBS1 As ADODB.Connection
    Public dbs_H As ADODB.Connection
    Public dbs_v As ADODB.Connection
    Public dbs_b As ADODB.Connection
    Public DBS_H1 As ADODB.Connection
    ''' <summary>
    ''' Replaced with a new connection on every call to carga_errors_db, which opens it against the
    ''' requested error database.
    ''' </summary>
    Public dbs_err As ADODB.Connection
    Public dbs_vigilancia As ADODB.Connection
    Public dbs_reg_equipos As ADODB.Connection
    ''' <summary>
    ''' Monitoring clock time as text; hist_aud parses it with Date.Parse, and sms_msj and the
    ''' history writers store it as is, so it must hold a parseable time before those run.
    ''' </summary>
    Public hora_mon As String
    ''' <summary>
    ''' Monitoring clock date as text; used the same way as hora_mon, and hist_aud fails to write
    ''' its row if Date.Parse cannot read it.
    ''' </summary>
    Public fecha_mon As String
    Public sql As Integer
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
    ''' <summary>
    ''' hist_dat and hist_dat_id close this recordset whenever it is open before they write an
    ''' event, so code that reads it must reopen it after an event has been stored.
    ''' </summary>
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
    Public bt_cancel As Integer
    Public del_mn As Integer
    Public caption_mdi As String


    Public est_num_opr As Integer = 0

    Public idioma As String = ""
    Public host_est As String = ""


    Public telefono As Boolean = False
    Public omitir_evento As String = ""
    Public enable_monitoreo As Boolean = False
    ''' <summary>
    ''' The current row of this recordset supplies campo_srv, campo_port, campo_usr and campo_psw
    ''' for every connection string built in this module, so it must be open and positioned on a row
    ''' before base_datver or carga_db runs.
    ''' </summary>
    Public server_rst As New ADODB.Recordset
    ''' <summary>
    ''' Opened by database() on the estaciones table.
    ''' </summary>
    Public rst_est As New ADODB.Recordset
    Public filtrar_evento As String = ""
    Public rst_recordatorio2 As New ADODB.Recordset

    ''' <summary>
    ''' Drops double quotes, &amp;, /, \, braces, square brackets, | and angle brackets one
    ''' character at a time and keeps everything else in order; for example "a&amp;b&lt;c&gt;"
    ''' becomes "abc". errors_log runs every message through it before storing it.
    ''' </summary>
    Public function valida_textbox(text As String)
        Dim index As Integer
        Dim txt_clean As String = ""
        ' Mid is 1-based, so the loop runs from 1 to Len; an empty string skips the loop and
        ' returns "".
        For index = 1 To Len(text)
            If Mid(text, index, 1) <> Chr(34) And Mid(text, index, 1) <> "&" And Mid(text, index, 1) <> "/" And Mid(text, index, 1) <> "\" And Mid(text, index, 1) <> "{" And Mid(text, index, 1) <> "}" And Mid(text, index, 1) <> "[" And Mid(text, index, 1) <> "]" And Mid(text, index, 1) <> "|" And Mid(text, index, 1) <> "<" And Mid(text, index, 1) <> ">" Then txt_clean += Mid(text, index, 1)
        Next
        Return txt_clean
    End function
    ''' <summary>
    ''' Removes the &lt; and &gt; characters (codes 60 and 62) so a cell value cannot open or
    ''' close an XML element in the spreadsheet files built by reporte_excel and reporte_excel_dat,
    ''' and writes &amp; as its XML entity so the file stays well-formed; "a&lt;b&gt;&amp;c" becomes
    ''' "ab&amp;amp;c".
    ''' </summary>
    Public function valida_textbox_excel(text As String)
        Dim index As Integer
        Dim txt_clean As String = ""
        ' Each kept character is appended in its original order; all other characters, including
        ' quotes, pass through unchanged.
        For index = 1 To Len(text)
            If Mid(text, index, 1) <> Chr(60) And Mid(text, index, 1) <> Chr(62) Then txt_clean += Mid(text, index, 1)
        Next
        Return txt_clean.Replace("&", "&amp;")
    End function

    ''' <summary>
    ''' Returns one schedule time for an account and partition on the weekday of fecha: campo picks
    ''' first or second opening (Apertura1/Apertura2) or closing (Cierre1/Cierre2), and the weekday
    ''' picks the column prefix. A missing row, a NULL or empty column, or any other campo value
    ''' returns the default.
    ''' </summary>
    Public Function Horario_dia(fecha As DateTime, cuenta_mst As String, num_part As String, campo As String) As String
        Dim WeekDay_num As Integer
        Dim RST_horario As New ADODB.Recordset
        ' Default returned whenever no usable schedule value is found.
        Dim horario As String = "00:00:00"
        ' With vbMonday as the first day, Weekday returns 1 for Monday through 7 for Sunday; for
        ' example a date that falls on a Wednesday gives 3.
        WeekDay_num = Weekday(fecha, vbMonday)
        ' Day numbers map to column prefixes lun, mar, mie, jue, vie, sab and dom, and campo maps
        ' to suffixes ap1, ap2, ci1 and ci2, so Friday with "Cierre1" reads vie_ci1.
        Select Case WeekDay_num
            Case 1
                If campo = "Apertura1" Then
                    ' The account and partition are bound as ? parameters through comando_sql;
                    ' because the source is a Command, the recordset takes its connection from the
                    ' command and the connection argument is left empty.
                    RST_horario.Open(comando_sql(dbs, "select lun_ap1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    ' Only the first matching row is read; a value is taken only when it is
                    ' neither NULL nor an empty string, otherwise "00:00:00" stays.
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("lun_ap1").Value) Then
                            If Not RST_horario.Fields("lun_ap1").Value.ToString = "" Then
                                horario = RST_horario.Fields("lun_ap1").Value.ToString
                            End If
                        End If
                    End If
                    ' The recordset is released inside each branch because the query differs per
                    ' branch; a campo that matches no branch never opens it.
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Apertura2" Then
                    RST_horario.Open(comando_sql(dbs, "select lun_ap2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("lun_ap2").Value) Then
                            If Not RST_horario.Fields("lun_ap2").Value.ToString = "" Then
                                horario = RST_horario.Fields("lun_ap2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre1" Then
                    RST_horario.Open(comando_sql(dbs, "select lun_ci1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("lun_ci1").Value) Then
                            If Not RST_horario.Fields("lun_ci1").Value.ToString = "" Then
                                horario = RST_horario.Fields("lun_ci1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre2" Then
                    RST_horario.Open(comando_sql(dbs, "select lun_ci2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("lun_ci2").Value) Then
                            If Not RST_horario.Fields("lun_ci2").Value.ToString = "" Then
                                horario = RST_horario.Fields("lun_ci2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                End If
            ' Tuesday: same four lookups against the mar_ columns.
            Case 2
                If campo = "Apertura1" Then
                    RST_horario.Open(comando_sql(dbs, "select mar_ap1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("mar_ap1").Value) Then
                            If Not RST_horario.Fields("mar_ap1").Value.ToString = "" Then
                                horario = RST_horario.Fields("mar_ap1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Apertura2" Then
                    RST_horario.Open(comando_sql(dbs, "select mar_ap2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("mar_ap2").Value) Then
                            If Not RST_horario.Fields("mar_ap2").Value.ToString = "" Then
                                horario = RST_horario.Fields("mar_ap2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre1" Then
                    RST_horario.Open(comando_sql(dbs, "select mar_ci1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("mar_ci1").Value) Then
                            If Not RST_horario.Fields("mar_ci1").Value.ToString = "" Then
                                horario = RST_horario.Fields("mar_ci1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre2" Then
                    RST_horario.Open(comando_sql(dbs, "select mar_ci2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("mar_ci2").Value) Then
                            If Not RST_horario.Fields("mar_ci2").Value.ToString = "" Then
                                horario = RST_horario.Fields("mar_ci2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                End If
            ' Wednesday: mie_ columns.
            Case 3
                If campo = "Apertura1" Then
                    RST_horario.Open(comando_sql(dbs, "select mie_ap1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("mie_ap1").Value) Then
                            If Not RST_horario.Fields("mie_ap1").Value.ToString = "" Then
                                horario = RST_horario.Fields("mie_ap1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Apertura2" Then
                    RST_horario.Open(comando_sql(dbs, "select mie_ap2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("mie_ap2").Value) Then
                            If Not RST_horario.Fields("mie_ap2").Value.ToString = "" Then
                                horario = RST_horario.Fields("mie_ap2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre1" Then
                    RST_horario.Open(comando_sql(dbs, "select mie_ci1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("mie_ci1").Value) Then
                            If Not RST_horario.Fields("mie_ci1").Value.ToString = "" Then
                                horario = RST_horario.Fields("mie_ci1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre2" Then
                    RST_horario.Open(comando_sql(dbs, "select mie_ci2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("mie_ci2").Value) Then
                            If Not RST_horario.Fields("mie_ci2").Value.ToString = "" Then
                                horario = RST_horario.Fields("mie_ci2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                End If
            ' Thursday: jue_ columns.
            Case 4
                If campo = "Apertura1" Then
                    RST_horario.Open(comando_sql(dbs, "select jue_ap1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("jue_ap1").Value) Then
                            If Not RST_horario.Fields("jue_ap1").Value.ToString = "" Then
                                horario = RST_horario.Fields("jue_ap1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Apertura2" Then
                    RST_horario.Open(comando_sql(dbs, "select jue_ap2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("jue_ap2").Value) Then
                            If Not RST_horario.Fields("jue_ap2").Value.ToString = "" Then
                                horario = RST_horario.Fields("jue_ap2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre1" Then
                    RST_horario.Open(comando_sql(dbs, "select jue_ci1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("jue_ci1").Value) Then
                            If Not RST_horario.Fields("jue_ci1").Value.ToString = "" Then
                                horario = RST_horario.Fields("jue_ci1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre2" Then
                    RST_horario.Open(comando_sql(dbs, "select jue_ci2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("jue_ci2").Value) Then
                            If Not RST_horario.Fields("jue_ci2").Value.ToString = "" Then
                                horario = RST_horario.Fields("jue_ci2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                End If
            ' Friday: vie_ columns.
            Case 5
                If campo = "Apertura1" Then
                    RST_horario.Open(comando_sql(dbs, "select vie_ap1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("vie_ap1").Value) Then
                            If Not RST_horario.Fields("vie_ap1").Value.ToString = "" Then
                                horario = RST_horario.Fields("vie_ap1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Apertura2" Then
                    RST_horario.Open(comando_sql(dbs, "select vie_ap2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("vie_ap2").Value) Then
                            If Not RST_horario.Fields("vie_ap2").Value.ToString = "" Then
                                horario = RST_horario.Fields("vie_ap2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre1" Then
                    RST_horario.Open(comando_sql(dbs, "select vie_ci1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("vie_ci1").Value) Then
                            If Not RST_horario.Fields("vie_ci1").Value.ToString = "" Then
                                horario = RST_horario.Fields("vie_ci1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre2" Then
                    RST_horario.Open(comando_sql(dbs, "select vie_ci2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("vie_ci2").Value) Then
                            If Not RST_horario.Fields("vie_ci2").Value.ToString = "" Then
                                horario = RST_horario.Fields("vie_ci2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                End If
            ' Saturday: sab_ columns.
            Case 6
                If campo = "Apertura1" Then
                    RST_horario.Open(comando_sql(dbs, "select sab_ap1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("sab_ap1").Value) Then
                            If Not RST_horario.Fields("sab_ap1").Value.ToString = "" Then
                                horario = RST_horario.Fields("sab_ap1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Apertura2" Then
                    RST_horario.Open(comando_sql(dbs, "select sab_ap2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("sab_ap2").Value) Then
                            If Not RST_horario.Fields("sab_ap2").Value.ToString = "" Then
                                horario = RST_horario.Fields("sab_ap2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre1" Then
                    RST_horario.Open(comando_sql(dbs, "select sab_ci1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("sab_ci1").Value) Then
                            If Not RST_horario.Fields("sab_ci1").Value.ToString = "" Then
                                horario = RST_horario.Fields("sab_ci1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre2" Then
                    RST_horario.Open(comando_sql(dbs, "select sab_ci2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("sab_ci2").Value) Then
                            If Not RST_horario.Fields("sab_ci2").Value.ToString = "" Then
                                horario = RST_horario.Fields("sab_ci2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                End If
            ' Sunday, the last day because the week starts on Monday: dom_ columns.
            Case 7
                If campo = "Apertura1" Then
                    RST_horario.Open(comando_sql(dbs, "select dom_ap1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("dom_ap1").Value) Then
                            If Not RST_horario.Fields("dom_ap1").Value.ToString = "" Then
                                horario = RST_horario.Fields("dom_ap1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Apertura2" Then
                    RST_horario.Open(comando_sql(dbs, "select dom_ap2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("dom_ap2").Value) Then
                            If Not RST_horario.Fields("dom_ap2").Value.ToString = "" Then
                                horario = RST_horario.Fields("dom_ap2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre1" Then
                    RST_horario.Open(comando_sql(dbs, "select dom_ci1,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("dom_ci1").Value) Then
                            If Not RST_horario.Fields("dom_ci1").Value.ToString = "" Then
                                horario = RST_horario.Fields("dom_ci1").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                ElseIf campo = "Cierre2" Then
                    RST_horario.Open(comando_sql(dbs, "select dom_ci2,cuenta_mst,num_part from horario where cuenta_mst = ? and num_part = ?", cuenta_mst, num_part), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not RST_horario.EOF Then
                        If Not IsDBNull(RST_horario.Fields("dom_ci2").Value) Then
                            If Not RST_horario.Fields("dom_ci2").Value.ToString = "" Then
                                horario = RST_horario.Fields("dom_ci2").Value.ToString
                            End If
                        End If
                    End If
                    RST_horario.Close()
                    RST_horario = Nothing
                End If
        End Select

        ' The value is returned as the column's text form without reformatting, so callers receive
        ' whatever format the driver gives for the stored time.
        Return horario
    End function

   
    ''' <summary>
    ''' Loads the active report logo into the logo_tellatra table of myds: makes sure the db_img
    ''' database exists (creating it through base_ver if needed), opens a private connection to it,
    ''' and copies the logo bytes of the first row whose enable column equals 'True'. Returns False
    ''' when no such row exists or anything throws, True otherwise, even when that row's logo is
    ''' NULL and nothing is added.
    ''' </summary>
    Public Function carga_logo(ByVal myds As Tellatra.reportviewer) As boolean
        Dim rst_data As new ADODB.Recordset
        Dim conexion As new ADODB.Connection 
        Dim undbase As new ADODB.Recordset 
        Dim db_name As String
        
        Dim row As DataRow
        Dim s_logo As Byte()
        Dim dt As System.Data.DataTable
        Try
            'Valida la existencia de la base de datos y carga las tablas en la DB
            db_name = "db_img"
            ' Schema check and connection are wrapped separately so a failure here is swallowed
            ' and the method still goes on to query the logo table with whatever state conexion
            ' reached.
            Try
                ' The unqualified schemata table resolves only because base_ver is opened with
                ' information_schema as its default database by base_datver.
                undbase.Open("select schema_name from schemata WHERE schema_name = '" & db_name & "'", base_ver)
                If undbase.EOF Then
                    ' When the database is missing it is created first and only then connected to;
                    ' if creation fails conexion stays closed and the later query fails into the
                    ' outer Catch.
                    If crear_basdat(base_ver, db_name) = True Then
                        If carga_db(conexion, db_name) = True Then
                        End If
                    End If
                Else
                    ' The database already exists, so only the connection is opened; its Boolean
                    ' result is ignored.
                    carga_db(conexion, db_name)
                End If
            Catch exp as Exception
                ' Any error from the check is discarded; the Finally still closes the lookup
                ' recordset.
                Err.Clear()
            Finally
                undbase.Close()
                undbase = Nothing
            End Try
        
            ' The target table comes from the dataset passed in, so rows are added to the caller's
            ' dataset object and are visible to it after return.
            dt = myds.Tables("logo_tellatra")

            ' Only the first enabled row is used; further enabled rows are ignored.
            rst_data.open("select * from logo_tellatra where enable = 'True'",conexion,ADODB.CursorTypeEnum.adOpenDynamic,ADODB.LockTypeEnum.adLockOptimistic)
                If Not rst_data.EOF Then
                    ' A NULL logo leaves dt untouched but still leads to a True result.
                    If Not IsDBNull(rst_data.Fields("logo").Value) Then
                        s_logo = CType(rst_data.Fields("logo").Value,Byte())
                        
                        ' The new row gets only the logo column set; other columns of dt keep
                        ' their defaults.
                        row = dt.NewRow
                        row("logo") = s_logo
                        dt.Rows.Add(row)
                    End If
                    
                Else
                     ' No enabled logo: both the recordset and the private connection are closed
                     ' before returning False, so nothing stays open.
                     If rst_data IsNot Nothing Then
                        If rst_data.State > 0 Then
                             rst_data.Close()
                        End If
                        rst_data =  Nothing
                     End If
                    If conexion IsNot Nothing Then
                         If conexion.State > 0 Then
                              conexion.Close()
                         End If
                        conexion = Nothing
                    End If
                    Return false
                End If
            ' Normal path cleanup: State greater than zero means the object is open, so Close is
            ' called only then, avoiding an error on a closed object.
            If rst_data IsNot Nothing Then
                If rst_data.State > 0 Then
                     rst_data.Close()
                End If
                rst_data =  Nothing
            End If
            If conexion IsNot Nothing Then
                 If conexion.State > 0 Then
                      conexion.Close()
                 End If
                conexion = Nothing
            End If
            Return true
        Catch ex As Exception
            ' Any failure, including a missing logo_tellatra table or a bad cast to Byte(), ends
            ' here and the same cleanup runs before False is returned.
            Err.Clear()
            If rst_data IsNot Nothing Then
                If rst_data.State > 0 Then
                     rst_data.Close()
                End If
                rst_data =  Nothing
            End If
            If conexion IsNot Nothing Then
                 If conexion.State > 0 Then
                      conexion.Close()
                 End If
                conexion = Nothing
            End If
            Return false
            
        End Try
        
    End Function

     ''' <summary>
     ''' Recreates the shared connections and recordsets and opens the main lookup tables through
     ''' dbs, which must already be open. On the first failing Open the rest are skipped and the
     ''' error is cleared, so callers cannot tell which recordsets ended up open.
     ''' </summary>
     Public Sub database()
        ' Unstructured error handling: any error in the body jumps to error1, which clears it and
        ' leaves the sub.
        On Error GoTo error1
            ' These four connections are only replaced with new, closed objects here; nothing in
            ' this sub opens them.
            dbs_H = New ADODB.Connection
            dbs_b = New ADODB.Connection
            dbs_v = New ADODB.Connection
            DBS_H1 = New ADODB.Connection
            ' Every recordset is replaced before opening, so earlier open instances are dropped
            ' rather than reused; the ones not opened below are left as new, closed recordsets for
            ' other code to open.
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
            '----------------------------------------
            rst_est.Open("select * from estaciones", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Each table is loaded in full through dbs, including rst_est on estaciones just
            ' before; order matters because a failure stops every Open after it.
            rst1.Open("select * from apertura", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst4.Open("select * from autotest", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst5.Open("select * from cierre", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst6.Open("select * from ciudad", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst7.Open("select * from cliente", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst9.Open("select * from grupos", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst10.Open("select * from horario", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst12.Open("select * from particiones", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst18.Open("select * from registro", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst19.Open("select * from tablas", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' MySQL LIMIT 0,300 means offset 0 and at most 300 rows; three separate recordsets
            ' hold this same slice of temporales.
            rst20.Open("select * from temporales limit 0,300", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst97.Open("select * from temporales limit 0,300", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst96.Open("select * from temporales limit 0,300", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst21.Open("select * from tipos", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst23.Open("select * from deshabilitada", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' Normal exit, so the error label below runs only after a failure.
        Exit Sub
        error1:
            ' The error is discarded silently; recordsets opened before the failure stay open.
            Err.Clear()

    End Sub

    

    ''' <summary>
    ''' Connection to the server's information_schema database, opened by base_datver; the schemata
    ''' and tables lookups, crear_basdat and carga_errors_db all run on it, and hist_aud, hist_dat
    ''' and hist_dat_id rebuild it when a lookup throws.
    ''' </summary>
    Public base_ver As New ADODB.Connection
   
    
    Public rs As New ADODB.Recordset
    Public nm_empresa As String = ""
    ''' <summary>
    ''' Rebuilds base_ver from the current server_rst row with information_schema as the default
    ''' database. Failures are swallowed, leaving base_ver as a new, closed connection that makes
    ''' later lookups throw.
    ''' </summary>
    Public Sub base_datver()
        Try
            ' A fresh object is created on every call, so any previous base_ver instance is
            ' dropped, not reopened.
            base_ver = new ADODB.Connection
            ' The connection string is assembled from the server, port, user and password fields
            ' of server_rst's current row through the MySQL ODBC driver.
            base_ver.Open("Driver={mysql odbc 8.0 unicode driver}; Server=" & server_rst.Fields("campo_srv").Value & "; PORT=" & server_rst.Fields("campo_port").Value & "; Database=information_schema; UID=" & server_rst.Fields("campo_usr").Value & "; PWD=" & server_rst.Fields("campo_psw").Value & "")
        Catch ex As Exception
            Err.Clear()
        End Try
        
    End Sub

    ''' <summary>
    ''' Opens the caller's connection object on database db_file with the same server settings as
    ''' base_ver. Returns True when Open succeeds and False on any error; the caller owns the
    ''' connection and must close it.
    ''' </summary>
    Public Function carga_db(ByVal conexion As ADODB.Connection, ByVal db_file As String) As Boolean
        Try
            ' The connection must be closed when passed in, since ADO refuses to open a connection
            ' that is already open, and that error also yields False.
            conexion.Open("Driver={mysql odbc 8.0 unicode driver}; Server=" & server_rst.Fields("campo_srv").Value & "; PORT=" & server_rst.Fields("campo_port").Value & "; Database=" & db_file & "; UID=" & server_rst.Fields("campo_usr").Value & "; PWD=" & server_rst.Fields("campo_psw").Value & "")
            Return  True
        Catch ex As Exception
            Err.Clear()
            ' The exception is cleared and only the Boolean reports the failure.
            Return False
        End Try
        
    End Function

    'Arma un comando con parametros para no pegar valores en el texto SQL
    Private Function comando_sql(ByVal conexion As ADODB.Connection, ByVal consulta As String, ByVal ParamArray valores() As Object) As ADODB.Command
        ' Placeholders are positional: each ? in consulta is bound to the next value in order, so
        ' comando_sql(dbs, "... where a = ? and b = ?", "12", 3) binds "12" and "3". The caller
        ' executes the returned command or passes it as a recordset source.
        Dim comando As New ADODB.Command
        comando.ActiveConnection = conexion
        comando.CommandText = consulta
        comando.CommandType = CommandTypeEnum.adCmdText
        For Each valor As Object In valores
            ' Every value is sent as text; Nothing and DBNull both become an empty string, so a
            ' NULL can never be bound this way.
            Dim texto As String = If(valor Is Nothing OrElse IsDBNull(valor), "", valor.ToString())
            ' Parameters are Unicode strings (adVarWChar) with size set to the text length, raised
            ' to 1 so an empty string still gets a positive size; for example "" gets size 1 and
            ' "ABC" size 3.
            comando.Parameters.Append(comando.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, texto.Length), texto))
        Next
        Return comando
    End Function
    

    ''' <summary>
    ''' Creates the database nom_base on base_ver and returns True, or returns False on any error,
    ''' which includes the database already existing because the statement has no IF NOT EXISTS.
    ''' </summary>
    Public Function crear_basdat(ByVal base As ADODB.Connection, ByVal nom_base As String) As Boolean
        Try
            
            ' The name is wrapped in backticks so it is read as a MySQL identifier.
            base_ver.Execute("create database `" & nom_base & "`;")
            
            return  True
        Catch ex As Exception
            Err.Clear()
            return  false
        End Try
        
    End Function

     ''' <summary>
     ''' Reports whether table La_Tabla exists in schema base by querying information_schema.tables
     ''' through base_ver with both names bound as parameters. Any error yields False.
     ''' </summary>
     Public Function Existe(ByVal La_Tabla As String,ByVal base as String) As Boolean
        Try
            ' Set first so every error path returns False.
            Existe = False
            Dim x As New Recordset

            ' At least one matching row means the table exists; the row contents are not read.
            x.Open(comando_sql(base_ver, "select table_name,table_schema from tables WHERE table_name = ? and table_schema = ?", La_Tabla, base))
            If Not x.EOF Then
                Existe = True
            End If
            x.Close()
            x = Nothing
        Catch ex As Exception
            Err.Clear()
        End Try
    End Function


    ''' <summary>
    ''' Checks whether a table named La_Tabla appears in the provider's table schema for the given
    ''' connection, comparing without regard to case or surrounding spaces. Returns False when it is
    ''' not found or on any error.
    ''' </summary>
    Public Function Existe_acc(ByVal dbs_his_dat as ADODB.Connection,ByVal La_Tabla As String) As Boolean
        Try
            Dim rs As New Recordset
            Dim car() As String, i As Integer

            ' OpenSchema with adSchemaTables lists the tables the provider reports for this
            ' connection.
            rs = dbs_his_dat.OpenSchema(SchemaEnum.adSchemaTables)
            If Not rs.EOF Then
                ' GetString with its defaults joins the columns of each row with tabs, so
                ' splitting on vbTab yields the individual cell texts to compare.
                car = Split(rs.GetString(), vbTab)
                For i = 0 To UBound(car)
                    ' Both sides are upper-cased and trimmed, so "clientes " matches "CLIENTES".
                    If Trim(UCase(car(i))) = Trim(UCase(La_Tabla)) Then
                        Existe_acc = True
                        Exit For
                    End If
                Next
            End If
            rs.Close()
            rs = Nothing
        Catch ex As Exception
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Returns the account text with every space removed, keeping all other characters in order;
    ''' "12 34 A" becomes "1234A". Only the plain space is dropped, not tabs.
    ''' </summary>
    Private Function val_cuenta(cuenta As String) As String
        Dim index As Integer
        Dim value As String = ""
        Dim valor_cuenta As String = ""
        For index = 1 To Len(cuenta)
            value = Mid(cuenta,index,1)
            If value <> " " Then
                valor_cuenta += value
            End If
                
        Next

        Return valor_cuenta
    End Function

    'Verifica que la cuenta solo lleve caracteres de un nombre de tabla sin comillas
    Private Function cuenta_tabla(cuenta As String) As Boolean
        ' Spaces are ignored because the check runs on val_cuenta's output, matching the name the
        ' history writers build later. Digits, ASCII letters, underscore, $ and any character from
        ' code 128 up are accepted, which is the set MySQL permits in an unquoted identifier. An
        ' empty or all-space account passes because the loop never runs.
        For Each c As Char In val_cuenta(cuenta)
            ' Any other character, such as "-" in "12-3", makes the account unusable as part of a
            ' table name and returns False at once.
            If Not ((c >= "0"c And c <= "9"c) Or (c >= "a"c And c <= "z"c) Or (c >= "A"c And c <= "Z"c) Or c = "_"c Or c = "$"c Or AscW(c) >= &H80) Then Return False
        Next
        ' Reached only when every character is allowed, e.g. "12 AB" (checked as "12AB").
        Return True
    End Function
    

    ''' <summary>
    ''' Writes one audit row to table historia in database aud_Tellatra: ensures the database exists
    ''' through base_ver, opens a private connection, creates the table if needed and inserts the
    ''' values with fecha_mon and hora_mon as the timestamp. Every error after the database step is
    ''' swallowed, so a failed write is not reported to the caller.
    ''' </summary>
    Public Sub hist_aud(cuenta As String, num_part As String, tipo As String, descripcion As String, comentario As String, operador As String)
        Dim bds As New ADODB.Connection
        Dim db_name As String
        Dim rst_data As ADODB.Recordset
        Try
            ' Spaces are removed from the account before it is stored, so "12 34" is saved as
            ' "1234".
            cuenta = val_cuenta(cuenta)
            db_name = "aud_Tellatra"
            ' A failed database check is tried once more with a rebuilt base_ver; a second failure
            ' goes to the outer Catch, so the method does not write when base_ver cannot answer
            ' the query.
            Dim intentos As Integer = 0
            Do 
                Try
                    rst_data = new ADODB.Recordset
                    ' The schemata lookup depends on base_ver's default database being
                    ' information_schema.
                    rst_data.Open("select schema_name from schemata WHERE schema_name = '" & db_name & "'", base_ver)
                    If rst_data.EOF Then
                        ' Missing database: create it, then connect; an existing database is only
                        ' connected to. The Boolean results are not checked, so a failed connect
                        ' shows up later when the CREATE TABLE runs.
                        If crear_basdat(base_ver, db_name) = True Then
                            If carga_db(bds, db_name) = True Then
                            End If
                        End If
                    Else
                        carga_db(bds,db_name)
                    End If
                    rst_data.close()
                    rst_data =  Nothing
                    ' Leaves the retry loop after a check that did not throw.
                    Exit Do
                Catch exp as Exception
                    If rst_data IsNot Nothing Then
                        If rst_data.State > 0 Then
                            rst_data.Close()
                        Else
                            rst_data = nothing
                        End If

                    End If
                    ' After a failure the shared base_ver is closed, or dropped when already
                    ' closed, and rebuilt by base_datver before the next attempt; every other user
                    ' of base_ver sees this new instance.
                    Err.Clear()
                    If base_ver IsNot Nothing Then
                        If base_ver.State > 0 Then
                            base_ver.Close()
                        Else
                            base_ver = Nothing
                        End If

                    End If
                    base_datver()
                    intentos += 1
                    If intentos > 1 Then Throw
                End Try


            Loop
            ' CREATE TABLE IF NOT EXISTS makes this a no-op once the table exists; id is a MySQL
            ' serial column, so each row gets its own auto-increment id.
            bds.Execute("CREATE TABLE if not exists historia (fecha  VARCHAR(255)  NULL,hora  TIME  NULL,tipo  VARCHAR(255)  NULL,descripcion  TEXT  NULL,id serial,comentario  TEXT  NULL,num_part  VARCHAR(255)  NULL,cuenta_mst  VARCHAR(255)  NULL,opr  VARCHAR(255)  NULL)")
            ' Date and time come from the shared monitoring clock, reformatted to yyyy-MM-dd and
            ' HH:mm:ss; fecha_mon is read as dd/MM/yyyy in any culture, so "05/03/2021" and "14:07"
            ' become "2021-03-05" and "14:07:00". All values are bound through comando_sql.
            comando_sql(bds, "insert into historia (cuenta_mst,fecha,hora,tipo,descripcion,num_part,comentario,opr) VALUES (?,?,?,?,?,?,?,?)", cuenta, Format(Date.ParseExact(fecha_mon, "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture),"yyyy-MM-dd"), Format(Date.Parse(hora_mon),"HH:mm:ss"), tipo, descripcion, num_part, comentario, operador).Execute()
            bds.Close()
            bds = Nothing
        Catch ex As Exception
            ' Cleanup on failure closes the private connection only when it is open.
            If bds.State > 0 Then
                bds.Close()
                bds = Nothing
            End If
            Err.Clear()
        End Try


    End sub


    ''' <summary>
    ''' Adds a time offset h2 to a time h1, both as "HH:mm" text, and returns the result as a long
    ''' time string of the current culture. Seconds in either input are ignored, and both need at
    ''' least hour and minute parts or parsing fails.
    ''' </summary>
    Public Function SumarHoras(ByVal h1 As String, ByVal h2 As String) As String
        'declaro variables locales
        Dim H1_separado As String() = h1.Split(":"c)
        Dim H2_separado As String() = h2.Split(":"c)
        'Asigno una fecha base fija (1900) con la hora de h1
        Dim horasSumadas As New Date(1900, 1, 1, Integer.Parse(H1_separado(0)), Integer.Parse(H1_separado(1)), 0)
        'Sumo las horas y los minutos
        horasSumadas = horasSumadas.AddHours(Integer.Parse(H2_separado(0)))
        ' Adding on top of a fixed 1 January 1900 date lets the sum run past midnight: "23:00"
        ' plus "02:30" lands on 2 January at 01:30, and only the time part is returned, e.g.
        ' "01:30:00".
        horasSumadas = horasSumadas.AddMinutes(Integer.Parse(H2_separado(1)))
        'Convierto la suma a string y la retorno
        Return horasSumadas.ToLongTimeString
    End Function


    ''' <summary>
    ''' Keeps only the characters of Scode that IsNumeric accepts one at a time, effectively the
    ''' digits; "A12-3" gives "123". When none are found it returns "0".
    ''' </summary>
    Public Function Valor_Dev(ByVal Scode As String) As String
        ' Any runtime error in the body is skipped and execution continues with the next
        ' statement.
        On Error Resume Next
        Dim i As Integer, SDev As String
        SDev = ""
        For i = 1 To Len(Scode)
            ' Each character is tested on its own, so signs, dots and spaces are dropped even when
            ' they belong to a number: "-1.5" gives "15".
            If IsNumeric(Mid(Scode, i, 1)) Then SDev = SDev & Mid(Scode, i, 1)
        Next i
        ' Assigning 0 to the String converts it to "0", so callers never receive an empty string.
        If SDev = "" Then SDev = 0
        Valor_Dev = SDev
    End Function

    

    ''' <summary>
    ''' Transposes a two-dimensional array laid out as (column, row), the shape returned by ADO
    ''' GetRows, into (row, column). With 3 fields and 2 records the input bounds are (2,1) and the
    ''' result bounds (1,2).
    ''' </summary>
    Private Function GetData(ByVal vValue As Object) As Object
        Dim lRows As Long

        Dim lCols As Long

        Dim i As Long

        Dim j As Long

        Dim vRows As Object

        ' The second dimension counts rows and the first counts columns in the input layout.
        lRows = UBound(vValue, 2)

        lCols = UBound(vValue, 1)

        ' Upper bounds, not counts, are passed to ReDim, so the result has exactly the input's
        ' element count.
        ReDim vRows(lRows, lCols)

        For i = 0 To lRows

            For j = 0 To lCols

                ' Element (column j, row i) of the input lands at (row i, column j) of the result.
                vRows(i, j) = vValue(j, i)
            Next j
        Next i
        GetData = vRows
    End Function


    ''' <summary>
    ''' Writes four recordsets into one Excel XML spreadsheet file with the sheets Client Data,
    ''' Users Data, Schedulle Data and Zone Data in that order. Each sheet has a header row of field
    ''' names followed by one row per record with every value typed as String. The file at file_nm
    ''' is overwritten.
    ''' </summary>
    Public Sub reporte_excel_dat(rst3_ado_cli As ADODB.Recordset,rst3_ado_usr As ADODB.Recordset,rst3_ado_hor As ADODB.Recordset,rst3_ado_zon As ADODB.Recordset,file_nm As String) 

        Dim file As System.IO.StreamWriter

        ' Created before the Try, so an invalid path or a locked file throws straight to the
        ' caller and no message box is shown.
        file  = New System.IO.StreamWriter(file_nm,False)
        
        
        Try
            ' The XML declaration and the mso-application instruction let Excel open the file as a
            ' spreadsheet rather than as plain XML.
            file.WriteLine("<?xml version=""1.0""?>")
            file.WriteLine("<?mso-application progid=""Excel.Sheet""?>")
            file.WriteLine("<Workbook xmlns = ""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:x = ""urn:schemas-microsoft-com:office:excel"" xmlns:ss = ""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:html = ""http://www.w3.org/TR/REC-html40"" >")
            Dim index_row As Integer
            
            ' Each sheet is written inside its own Try, so an error in one sheet, such as a
            ' recordset that is Nothing, is swallowed and writing continues with the next sheet.
            Try
                
                file.WriteLine("<Worksheet ss:Name=""Client Data"">")
                file.WriteLine("  <ss:Table>")
                
                index_row = rst3_ado_cli.Fields.Count
                'write the header row.
                file.WriteLine("    <ss:Row>")
                Dim index_column As Integer
                
                ' Header cells use the field names in field order; Fields is 0-based, so the loop
                ' runs 1 to Count and subtracts one.
                For index_row = 1 To rst3_ado_cli.Fields.Count
                    file.WriteLine(string.Format("      <ss:Cell><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst3_ado_cli.fields(index_row - 1).Name.Replace("&", "&amp;")))
                Next
                file.WriteLine("    </ss:Row>")
                ' Last field index, used as the column loop bound for every data row.
                index_column = rst3_ado_cli.Fields.Count - 1
            ' Rewinds only when the recordset is not empty (both EOF and BOF true means no rows);
            ' the whole recordset is exported from its first row, and afterwards it is left at
            ' EOF.
            If Not rst3_ado_cli.EOF Or Not rst3_ado_cli.BOF Then rst3_ado_cli.MoveFirst()
                While Not rst3_ado_cli.EOF
                    file.WriteLine("    <ss:Row>")
                    For index_row = 0 To index_column
                        Dim txt_excel As String = ""
                        ' NULL fields become empty cells; other values are converted to text and
                        ' stripped of angle brackets by valida_textbox_excel before being placed
                        ' in the cell.
                        If Not IsDBNull(rst3_ado_cli.Fields(index_row).Value) Then
                            txt_excel = Format(valida_textbox_excel(rst3_ado_cli.Fields(index_row).Value.ToString()),"")
                        Else
                            txt_excel = ""
                        End If
                        If txt_excel = vbNullString Then txt_excel = ""
                         file.WriteLine(string.Format("      <ss:Cell><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", txt_excel.ToString))
                    Next
                    file.WriteLine("    </ss:Row>")
                    ' Advancing here is what ends the While loop at EOF.
                    rst3_ado_cli.MoveNext()
                End While
                file.WriteLine("  </ss:Table>")
                file.WriteLine("</Worksheet>")
            Catch ex As Exception
                Err.Clear()
            End Try
        ' Users sheet, built exactly like the client sheet from rst3_ado_usr.
        Try
            
        
                file.WriteLine("<Worksheet ss:Name=""Users Data"">")
                file.WriteLine("  <ss:Table>")
                
                index_row = rst3_ado_usr.Fields.Count
                'write the header row.
                file.WriteLine("    <ss:Row>")
                Dim index_column As Integer
                
                For index_row = 1 To rst3_ado_usr.Fields.Count
                    file.WriteLine(string.Format("      <ss:Cell><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst3_ado_usr.fields(index_row - 1).Name.Replace("&", "&amp;")))
                Next
                file.WriteLine("    </ss:Row>")
                index_column = rst3_ado_usr.Fields.Count - 1
            If Not rst3_ado_usr.EOF Or Not rst3_ado_usr.BOF Then rst3_ado_usr.MoveFirst()
                While Not rst3_ado_usr.EOF
                    file.WriteLine("    <ss:Row>")
                    For index_row = 0 To index_column
                        Dim txt_excel As String = ""
                        If Not IsDBNull(rst3_ado_usr.Fields(index_row).Value) Then
                            txt_excel = Format(valida_textbox_excel(rst3_ado_usr.Fields(index_row).Value.ToString()),"")
                        Else
                            txt_excel = ""
                        End If
                        If txt_excel = vbNullString Then txt_excel = ""
                         file.WriteLine(string.Format("      <ss:Cell><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", txt_excel.ToString))
                    Next
                    file.WriteLine("    </ss:Row>")
                    rst3_ado_usr.MoveNext()
                End While
                file.WriteLine("  </ss:Table>")
                file.WriteLine("</Worksheet>")
            Catch ex As Exception
                Err.Clear()
            End Try
        ' Schedule sheet from rst3_ado_hor, same layout.
        Try
            
        
                file.WriteLine("<Worksheet ss:Name=""Schedulle Data"">")
                file.WriteLine("  <ss:Table>")
                
                index_row = rst3_ado_hor.Fields.Count
                'write the header row.
                file.WriteLine("    <ss:Row>")
                Dim index_column As Integer
                
                For index_row = 1 To rst3_ado_hor.Fields.Count
                    file.WriteLine(string.Format("      <ss:Cell><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst3_ado_hor.fields(index_row - 1).Name.Replace("&", "&amp;")))
                Next
                file.WriteLine("    </ss:Row>")
                index_column = rst3_ado_hor.Fields.Count - 1
            If Not rst3_ado_hor.EOF Or Not rst3_ado_hor.BOF Then rst3_ado_hor.MoveFirst()
                While Not rst3_ado_hor.EOF
                    file.WriteLine("    <ss:Row>")
                    For index_row = 0 To index_column
                        Dim txt_excel As String = ""
                        If Not IsDBNull(rst3_ado_hor.Fields(index_row).Value) Then
                            txt_excel = Format(valida_textbox_excel(rst3_ado_hor.Fields(index_row).Value.ToString()),"")
                        Else
                            txt_excel = ""
                        End If
                        If txt_excel = vbNullString Then txt_excel = ""
                         file.WriteLine(string.Format("      <ss:Cell><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", txt_excel.ToString))
                    Next
                    file.WriteLine("    </ss:Row>")
                    rst3_ado_hor.MoveNext()
                End While
                file.WriteLine("  </ss:Table>")
                file.WriteLine("</Worksheet>")
            Catch ex As Exception
                Err.Clear()
            End Try
        ' Zone sheet from rst3_ado_zon, same layout.
        Try
            
        
                file.WriteLine("<Worksheet ss:Name=""Zone Data"">")
                file.WriteLine("  <ss:Table>")
                
                index_row = rst3_ado_zon.Fields.Count
                'write the header row.
                file.WriteLine("    <ss:Row>")
                Dim index_column As Integer
                
                For index_row = 1 To rst3_ado_zon.Fields.Count
                    file.WriteLine(string.Format("      <ss:Cell><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst3_ado_zon.fields(index_row - 1).Name.Replace("&", "&amp;")))
                Next
                file.WriteLine("    </ss:Row>")
                index_column = rst3_ado_zon.Fields.Count - 1
            If Not rst3_ado_zon.EOF Or Not rst3_ado_zon.BOF Then rst3_ado_zon.MoveFirst()
                While Not rst3_ado_zon.EOF
                    file.WriteLine("    <ss:Row>")
                    For index_row = 0 To index_column
                        Dim txt_excel As String = ""
                        If Not IsDBNull(rst3_ado_zon.Fields(index_row).Value) Then
                            txt_excel = Format(valida_textbox_excel(rst3_ado_zon.Fields(index_row).Value.ToString()),"")
                        Else
                            txt_excel = ""
                        End If
                        If txt_excel = vbNullString Then txt_excel = ""
                         file.WriteLine(string.Format("      <ss:Cell><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", txt_excel.ToString))
                    Next
                    file.WriteLine("    </ss:Row>")
                    rst3_ado_zon.MoveNext()
                End While
                file.WriteLine("  </ss:Table>")
                file.WriteLine("</Worksheet>")
            Catch ex As Exception
                Err.Clear()
            End Try
            ' The workbook is closed and the file flushed only here, after all four sheets have
            ' been attempted.
            file.WriteLine("</Workbook>")
            file.Close()  
        Catch ex As Exception
            ' Errors outside the per-sheet blocks are shown to the user in a critical message box
            ' instead of being thrown.
            MsgBox (ex.Message, MsgBoxStyle.Critical, "Error")
            Err.Clear()
        Finally
            ' The file is closed on every path, so a failed export does not keep it locked.
            file.Close()
            file = nothing
        End Try      
     
    End Sub


    ''' <summary>
    ''' Exports one recordset to an Excel XML file with a single sheet named Table1: a styled header
    ''' row of field names and one String-typed row per record. The file at file_nm is overwritten,
    ''' and the recordset is left at EOF.
    ''' </summary>
    Public Sub reporte_excel(rst3_ado As ADODB.Recordset, file_nm As String)
    

        Dim file As System.IO.StreamWriter

        ' Created before the Try, so a bad path throws to the caller instead of reaching the
        ' message box.
        file  = New System.IO.StreamWriter(file_nm,False)
        Try
            file.WriteLine("<?xml version=""1.0""?>")
            file.WriteLine("<?mso-application progid=""Excel.Sheet""?>")
            ' Every element uses the ss prefix bound to the spreadsheet namespace, so the styles
            ' and cells below must keep that prefix.
            file.WriteLine("<ss:Workbook xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
            file.WriteLine("  <ss:Styles>")
            ' Style 1 is used for header cells: bold, centred both ways, wrapped, on a solid grey
            ' background.
            file.WriteLine("    <ss:Style ss:ID=""1"">")
            file.WriteLine("      <ss:Font ss:Bold=""1""/>")
            file.WriteLine("      <ss:Alignment ss:Horizontal=""Center"" ss:Vertical=""Center"" ss:WrapText=""1""/>")
            file.WriteLine("      <ss:Interior ss:Color=""#C0C0C0"" ss:Pattern=""Solid""/>")
            file.WriteLine("    </ss:Style>")
            ' Style 2 is used for data cells: vertically centred with wrapping.
            file.WriteLine("    <ss:Style ss:ID=""2"">")
            file.WriteLine("      <ss:Alignment ss:Vertical=""Center"" ss:WrapText=""1""/>")
            file.WriteLine("    </ss:Style>")
            file.WriteLine("  </ss:Styles>")
            file.WriteLine("<ss:Worksheet ss:Name=""Table1"">")
            file.WriteLine("  <ss:Table>")
            Dim index_row As Integer
            index_row = rst3_ado.Fields.Count
            'write the header row.
            file.WriteLine("    <ss:Row>")
            Dim index_column As Integer
            
            For index_row = 1 To rst3_ado.Fields.Count
                ' Header cell per field in field order, using style 1.
                file.WriteLine(string.Format("      <ss:Cell ss:StyleID=""1""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", rst3_ado.fields(index_row - 1).Name.Replace("&", "&amp;")))
            Next
            file.WriteLine("    </ss:Row>")
            index_column = rst3_ado.Fields.Count - 1
            ' Rewinds only a non-empty recordset, so an empty one produces a sheet with just the
            ' header row.
            If Not rst3_ado.EOF Or Not rst3_ado.BOF Then rst3_ado.MoveFirst()
            While Not rst3_ado.EOF
                file.WriteLine("    <ss:Row>")
                For index_row = 0 To index_column
                    Dim txt_excel As String = ""
                    If Not IsDBNull(rst3_ado.Fields(index_row).Value) Then
                        txt_excel = Format(valida_textbox_excel(rst3_ado.Fields(index_row).Value.ToString()),"")
                    Else
                        txt_excel = ""
                    End If
                    If txt_excel = vbNullString Then txt_excel = ""
                     ' NULL values become empty cells and other values lose their angle brackets
                     ' before being written with style 2.
                     file.WriteLine(string.Format("      <ss:Cell ss:StyleID=""2""><ss:Data ss:Type=""String"">{0}</ss:Data></ss:Cell>", txt_excel.ToString))
                Next
                file.WriteLine("    </ss:Row>")
                rst3_ado.MoveNext()
            End While
            file.WriteLine("  </ss:Table>")
            file.WriteLine("</ss:Worksheet>")
            file.WriteLine("</ss:Workbook>")
            file.Close() 
        Catch ex As Exception
            ' Any error while writing is reported in a message box; the file may then be left
            ' incomplete.
            MsgBox (ex.Message, MsgBoxStyle.Critical, "Error")
            Err.Clear()
        Finally
            file.Close()
            file = nothing
        End Try              
    End Sub

   
    ''' <summary>
    ''' Converts "HH:mm:ss" text to minutes since midnight, counting any non-zero seconds as one
    ''' extra minute: "08:30:15" gives 480 + 30 + 1 = 511, while "08:30:00" gives 510. All three
    ''' parts must be present and numeric or parsing throws.
    ''' </summary>
    Public Function convert_hora(tiempo As String) As Integer
        Dim H_separado() = tiempo.Split(":"c)
        
        Dim int_hora As Integer = int32.Parse(H_separado(0))
        Dim int_min As Integer = int32.Parse(H_separado(1))
        Dim int_seg As Integer = int32.Parse(H_separado(2))
        int_hora = int_hora * 60
        ' Seconds never add more than one minute, so "08:30:59" also gives 511.
        If int_seg > 0 Then int_seg = 1
        
        Return int_hora + int_min  + int_seg
    End Function

    ''' <summary>
    ''' Queues an SMS alert for serial port 1 to 4 by inserting a row into table
    ''' sms_msj_&lt;puerto&gt; through dbs, with fecha_mon and hora_mon as the time. The row is
    ''' written only when the sms_conf settings for that port (port name, num_bits, pariedad,
    ''' velocidad and bits) are all present and non-empty. Any other puerto value writes nothing.
    ''' </summary>
    Public Function sms_msj(cuenta As String, nom_cuenta As String, particion As String, tipo As String, prioridad As String, codigo As String,descripcion As String, num_part As String, num_sms As String, puerto As String, url As String) As Boolean
        ' The target table is built from the puerto text, so puerto "2" selects table sms_msj_2.
        Dim db_name = "sms_msj_" & puerto
        Dim RSt_Data As New Recordset
        ' Only the first row of sms_conf is read; it holds the settings for all four ports in
        ' numbered columns.
        RSt_Data.Open("select * from sms_conf",dbs,ADODB.CursorTypeEnum.adOpenDynamic,ADODB.LockTypeEnum.adLockReadOnly)
        Try
        ' With no configuration row nothing is queued and the recordset is still closed.
        If Not rst_data.EOF Then
            ' puerto is text but is compared with a number, so VB converts it: "1" matches 1, and
            ' text that cannot be converted throws.
            If puerto = 1 Then
                If Not IsDBNull(RSt_Data.Fields("puerto1").Value) Then
                    If RSt_Data.Fields("puerto1").Value.ToString <> "" Then
                        If Not IsDBNull(Rst_Data.Fields("puerto1").Value) Then
                            If Rst_Data.Fields("puerto1").Value.ToString <> "" Then
                                If Not IsDBNull(Rst_Data.Fields("num_bits1").Value) Then
                                    If Rst_Data.Fields("num_bits1").Value.ToString <> "" Then
                                        If Not IsDBNull(Rst_Data.Fields("pariedad1").Value) Then
                                            If Rst_Data.Fields("pariedad1").Value.ToString <> "" Then
                                                If Not IsDBNull(Rst_Data.Fields("velocidad1").Value) Then
                                                    If Rst_Data.Fields("velocidad1").Value.ToString <> "" Then
                                                        If Not IsDBNull(Rst_Data.Fields("bits1").Value) Then
                                                            If Rst_Data.Fields("bits1").Value.ToString <> "" Then
                                                                ' The message values are bound as parameters; the
                                                                ' table name is the only part built into the SQL
                                                                ' text.
                                                                comando_sql(dbs, "insert into " & db_name & " (cuenta,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,url,num_sms1,fecha,hora) values (?,?,?,?,?,?,?,?,?,?,?,?)", cuenta, nom_cuenta, particion, tipo, prioridad, codigo, descripcion, num_part, url, num_sms, fecha_mon, hora_mon).Execute()
                                                            End If
                                                        End If

                                                    End If
                                                End If

                                            End If
                                        End If

                                    End If
                                End If

                            End If
                        End If

                    End If
                End If
    
            ElseIf puerto = 2 Then
                ' Port 2 applies the same checks to the columns ending in 2.
                If Not IsDBNull(RSt_Data.Fields("puerto2").Value) Then
                    If RSt_Data.Fields("puerto2").Value.ToString <> "" Then
                        If Not IsDBNull(Rst_Data.Fields("puerto2").Value) Then
                            If Rst_Data.Fields("puerto2").Value.ToString <> "" Then
                                If Not IsDBNull(Rst_Data.Fields("num_bits2").Value) Then
                                    If Rst_Data.Fields("num_bits2").Value.ToString <> "" Then
                                        If Not IsDBNull(Rst_Data.Fields("pariedad2").Value) Then
                                            If Rst_Data.Fields("pariedad2").Value.ToString <> "" Then
                                                If Not IsDBNull(Rst_Data.Fields("velocidad2").Value) Then
                                                    If Rst_Data.Fields("velocidad2").Value.ToString <> "" Then
                                                        If Not IsDBNull(Rst_Data.Fields("bits2").Value) Then
                                                            If Rst_Data.Fields("bits2").Value.ToString <> "" Then
                                                                comando_sql(dbs, "insert into " & db_name & " (cuenta,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,url,num_sms1,fecha,hora) values (?,?,?,?,?,?,?,?,?,?,?,?)", cuenta, nom_cuenta, particion, tipo, prioridad, codigo, descripcion, num_part, url, num_sms, fecha_mon, hora_mon).Execute()
                                                            End If
                                                        End If

                                                    End If
                                                End If

                                            End If
                                        End If

                                    End If
                                End If

                            End If
                        End If

                    End If
                End If
            ElseIf puerto = 3 Then
                ' Port 3 checks the columns ending in 3.
                If Not IsDBNull(RST_data.Fields("puerto3").Value) Then
                    If RST_data.Fields("puerto3").Value.ToString <> "" Then
                        If Not IsDBNull(Rst_Data.Fields("puerto3").Value) Then
                            If Rst_Data.Fields("puerto3").Value.ToString <> "" Then
                                If Not IsDBNull(Rst_Data.Fields("num_bits3").Value) Then
                                    If Rst_Data.Fields("num_bits3").Value.ToString <> "" Then
                                        If Not IsDBNull(Rst_Data.Fields("pariedad3").Value) Then
                                            If Rst_Data.Fields("pariedad3").Value.ToString <> "" Then
                                                If Not IsDBNull(Rst_Data.Fields("velocidad3").Value) Then
                                                    If Rst_Data.Fields("velocidad3").Value.ToString <> "" Then
                                                        If Not IsDBNull(Rst_Data.Fields("bits3").Value) Then
                                                            If Rst_Data.Fields("bits3").Value.ToString <> "" Then
                                                                comando_sql(dbs, "insert into " & db_name & " (cuenta,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,url,num_sms1,fecha,hora) values (?,?,?,?,?,?,?,?,?,?,?,?)", cuenta, nom_cuenta, particion, tipo, prioridad, codigo, descripcion, num_part, url, num_sms, fecha_mon, hora_mon).Execute()
                                                            End If
                                                        End If

                                                    End If
                                                End If

                                            End If
                                        End If

                                    End If
                                End If

                            End If
                        End If

                    End If
                End If
            ElseIf puerto = 4 Then
                ' Port 4 checks the columns ending in 4.
                If Not IsDBNull(RST_data.Fields("puerto4").Value) Then
                    If RST_data.Fields("puerto4").Value.ToString <> "" Then
                        If Not IsDBNull(Rst_Data.Fields("puerto4").Value) Then
                            If Rst_Data.Fields("puerto4").Value.ToString <> "" Then
                                If Not IsDBNull(Rst_Data.Fields("num_bits4").Value) Then
                                    If Rst_Data.Fields("num_bits4").Value.ToString <> "" Then
                                        If Not IsDBNull(Rst_Data.Fields("pariedad4").Value) Then
                                            If Rst_Data.Fields("pariedad4").Value.ToString <> "" Then
                                                If Not IsDBNull(Rst_Data.Fields("velocidad4").Value) Then
                                                    If Rst_Data.Fields("velocidad4").Value.ToString <> "" Then
                                                        If Not IsDBNull(Rst_Data.Fields("bits4").Value) Then
                                                            If Rst_Data.Fields("bits4").Value.ToString <> "" Then
                                                                comando_sql(dbs, "insert into " & db_name & " (cuenta,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,url,num_sms1,fecha,hora) values (?,?,?,?,?,?,?,?,?,?,?,?)", cuenta, nom_cuenta, particion, tipo, prioridad, codigo, descripcion, num_part, url, num_sms, fecha_mon, hora_mon).Execute()
                                                            End If
                                                        End If

                                                    End If
                                                End If

                                            End If
                                        End If

                                    End If
                                End If

                            End If
                        End If

                    End If
                End If
            End If
        End If
        ' Closed on every path; an exception in a query or insert still reaches the caller.
        Finally
        RSt_Data.Close()
        RSt_Data = Nothing
        End Try
            
    End Function

    ''' <summary>
    ''' Returns the text with every space replaced by "+", e.g. "Calle 5 Norte" gives
    ''' "Calle+5+Norte". An empty input returns Nothing because the result variable is never
    ''' initialised.
    ''' </summary>
    Public function borra_space(texto As String) As String
        Dim texto_sin_espacios As String
        Dim index As integer
        
        For index = 1 To Len(texto)
            If mid(texto,index,1) = " " Then
                texto_sin_espacios += "+"
            Else
                texto_sin_espacios += Mid(texto,index,1)
            End If
        Next 
        return texto_sin_espacios
    End Function
    ''' <summary>
    ''' Returns the text with every backslash turned into a forward slash, e.g. "C:\img\a.png" gives
    ''' "C:/img/a.png". An empty input returns Nothing, and Nothing as input throws on texto.Length.
    ''' </summary>
    Public Function valida_path(texto As String) As String

        Dim caracter As String
        Dim index As integer
        Dim ruta As String
        
        For index = 1 To texto.Length
            caracter = Mid(texto,index,1)
            If caracter = "\" Then
                caracter = "/"
            End If
            ruta += caracter
        Next 
        return ruta
    End Function
    ''' <summary>
    ''' Keeps only characters whose code lies between the space and the character Chr(165) yields,
    ''' both inclusive, so tabs, line breaks and other control characters are removed; "a" &amp;
    ''' vbTab &amp; "b" becomes "ab".
    ''' </summary>
    Public function valida_text_rep(text As String)
        Dim index As Integer
        Dim txt_clean As String = ""
        For index = 1 To Len(text)
            ' The range test is a plain character comparison, so each character is kept or dropped
            ' on its own and the order of the kept ones is unchanged.
            If Mid(text, index, 1) >= " " And Mid(text, index, 1) <= Chr(165) Then txt_clean += Mid(text, index, 1)
        Next
        Return txt_clean
    End function

    ''' <summary>
    ''' Reports whether any open form of the application has the same Name as _form. The comparison
    ''' is by name only, so the passed instance itself counts if it is open, and so does any other
    ''' instance sharing its name.
    ''' </summary>
    Friend Function CheckForm(_form As Form) As Boolean
        '' Busca un formulario abierto con el mismo nombre
        For Each _openedForms As Form In Application.OpenForms
            ' Stops at the first match; with no open forms the loop never runs and False is
            ' returned.
            If _openedForms.Name = _form.Name Then
                Return True
            End If
        Next
        '' 'Form Name' does not exist
        Return False
    End Function


    ''' <summary>
    ''' Removes double and single quote characters, keeping the rest in order; a value such as
    ''' 'cam"01' becomes cam01.
    ''' </summary>
    Public function valida_textbox_cam_ip(text As String)
        Dim index As Integer
        Dim txt_clean As String = ""
        For index = 1 To Len(text)
            If Mid(text, index, 1) <> Chr(34) And Mid(text, index, 1) <> "'" Then txt_clean += Mid(text, index, 1)
        Next
        Return txt_clean
    End function

    ''' <summary>
    ''' Returns True when the deshabilitada table in dbs holds at least one row for the account,
    ''' otherwise False. Errors also give False because the result is set to False before the query.
    ''' </summary>
    Public function cuenta_deshabilitada(cuenta_mst as String) as boolean
       
        Dim rst_des As New ADODB.Recordset
        cuenta_deshabilitada = False
        Try
            ' The account is bound as a parameter, so it is matched exactly as given, spaces
            ' included.
            rst_des.Open(comando_sql(dbs, "select cuenta_mst from deshabilitada where cuenta_mst = ?", cuenta_mst), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

            If Not rst_des.EOF Then
                rst_des.Close()
                rst_des = Nothing
                cuenta_deshabilitada = True
                Exit function
            End If
            rst_des.Close()
            rst_des = Nothing

            cuenta_deshabilitada = False
        Catch ex As Exception
            ' A failing query leaves the result False and the recordset unclosed.
            Err.Clear()
        End Try

   End function
    
    ''' <summary>
    ''' Points the shared dbs_err at database db_name, creating the database through base_ver first
    ''' when information_schema has no schema of that name. Returns True only when the connection
    ''' opens; every error returns False.
    ''' </summary>
    Public Function carga_errors_db(db_name As String) As Boolean
            Try
                Dim undbase As new ADODB.Recordset 
                ' A new connection replaces dbs_err on every call, so the previous instance is no
                ' longer referenced from here.
                dbs_err = New ADODB.Connection
                ' The schema name is bound as a parameter against information_schema.schemata.
                undbase.Open(comando_sql(base_ver, "select schema_name from schemata WHERE schema_name = ?", db_name))
                If undbase.EOF Then
                    ' Creation runs without its own check; if it fails, the exception jumps to the
                    ' Catch and the method returns False.
                    base_ver.Execute("create database `" & db_name & "`;")
                    If  carga_db(dbs_err,db_name) Then 
                        undbase.Close()
                        undbase = Nothing
                        Return True
                    End If
                Else
                    If  carga_db(dbs_err,db_name) Then
                        undbase.Close()
                        undbase = Nothing
                        Return True
                    End If
                End If
                ' Reached when the connection could not be opened in either case.
                undbase.Close()
                undbase = Nothing
                Return False
            Catch ex As Exception
                Err.Clear()
            End Try
            Return False
    End Function

    ''' <summary>
    ''' Stores one error message with the current local date (dd/MM/yyyy) and time (HH:mm:ss) in
    ''' table errors_hst of database errors_log. Nothing is written, and no error is raised, when
    ''' that database does not exist or the connection fails; the database and table are never
    ''' created here.
    ''' </summary>
    Public function errors_log(msg_error As String,campo_err As String) As Boolean
        Dim rst_data As New ADODB.Recordset
        Dim conexion As new ADODB.Connection 

        Try
            ' The existence test runs through base_ver, so it needs base_datver to have opened it
            ' first.
            rst_data.Open("select schema_name from schemata WHERE schema_name = 'errors_log'", base_ver)
                If Not rst_data.EOF Then
                    ' A private connection is opened for the insert and closed below, leaving the
                    ' shared connections untouched.
                    If carga_db(conexion,"errors_log") = true Then
                        
                            ' Converting Now to UTC and back gives local time again; the message
                            ' is passed through valida_textbox, so characters such as quotes, &
                            ' and slashes are removed before it is stored.
                            comando_sql(conexion, "insert into errors_hst (fecha,hora,mensaje,evento) values (?,?,?,?)", Format(Now.ToUniversalTime.ToLocalTime,"dd/MM/yyyy"), Format(Now.ToUniversalTime.ToLocalTime,"HH:mm:ss"), valida_textbox(msg_error), campo_err).Execute()
                            
                    End if
                End if
            ' Cleanup closes only objects that are open, both here and in the Catch, so the same
            ' steps are safe to run after a partial failure.
            If rst_data IsNot Nothing Then
                If rst_data.State > 0 Then
                     rst_data.Close()
                End If
                rst_data =  Nothing
            End If
            If conexion IsNot Nothing Then
                 If conexion.State > 0 Then
                      conexion.Close()
                 End If
                conexion = Nothing
            End If
        Catch ex As Exception
            If rst_data IsNot Nothing Then
                If rst_data.State > 0 Then
                     rst_data.Close()
                End If
                rst_data =  Nothing
            End If
            If conexion IsNot Nothing Then
                 If conexion.State > 0 Then
                      conexion.Close()
                 End If
                conexion = Nothing
            End If
            Err.Clear()
        End Try

    End function

    ''' <summary>
    ''' Makes sure the report database file dbs_reports.mdb exists under c:\temp_tellatra, copying
    ''' it from the tellatra folder under the user's APPDATA when it is missing. Returns True when
    ''' the file is already there or the copy succeeds and False on any failure, such as a missing
    ''' source file.
    ''' </summary>
    Public function file_exist_db() As boolean
        Try
            ' The folder must exist before the copy, because File.Copy does not create
            ' directories.
            If IO.Directory.Exists("c:\temp_tellatra") = False  Then
                IO.Directory.CreateDirectory("c:\temp_tellatra")
            End If
            ' An existing file is kept as is and never refreshed from APPDATA.
            If IO.File.Exists("c:\temp_tellatra\dbs_reports.mdb") = True  Then
                Return true 
            End If
            ' Environ reads the APPDATA environment variable for the current user.
            IO.File.Copy(Environ("appdata") &"\tellatra\dbs_reports.mdb", "c:\temp_tellatra\dbs_reports.mdb") 
            Return true
        Catch exp as Exception

        End Try
        ' Reached only when an exception was swallowed.
        Return false
    End function

    ''' <summary>
    ''' Stores one alarm event in the per-account table t_&lt;account&gt;historia of database
    ''' hst_Tellatra. It validates the account, ensures the database, table and columns exist, reads
    ''' the account's cent_cost from cliente, and inserts the row; a failure in the table creation,
    ''' the insert or the overall block hands the same event to re_hist_dat, which repeats the write
    ''' through hist_dat_id.
    ''' </summary>
    Public function hist_dat(ByVal ParamArray array_hist_dat() As Object) As Boolean
        
        ' The array must hold at least 14 items in this fixed order: account, partition number,
        ' code, type, priority, description, account name, partition, event time, event date,
        ' comment, receiver, line and classification; CStr turns a Nothing item into "".
        Dim cuenta As String = CStr(array_hist_dat(0))
        ' Checked before anything else because the account becomes part of a table name; an
        ' account such as "12-3" returns False without touching any connection.
        If Not cuenta_tabla(cuenta) Then Return False
        Dim num_part As String = CStr(array_hist_dat(1))
        Dim codigo As String = CStr(array_hist_dat(2))
        Dim tipo As String = CStr(array_hist_dat(3))
        Dim prioridad As String = CStr(array_hist_dat(4))
        Dim descripcion As String = CStr(array_hist_dat(5))
        Dim nom_cuenta As String = CStr(array_hist_dat(6))
        Dim particion As String = CStr(array_hist_dat(7))
        Dim hora_d As String = CStr(array_hist_dat(8))
        Dim fecha_d As String = CStr(array_hist_dat(9))
        Dim comentario As String = CStr(array_hist_dat(10))
        Dim receptor As String = CStr(array_hist_dat(11))
        Dim linea As String = CStr(array_hist_dat(12))
        Dim clacificar As String = CStr(array_hist_dat(13))
        ' These parses run outside the Try, so an unparseable event date or time throws to the
        ' caller; a valid pair such as "3/5/2021" and "7:05 PM" becomes "2021-03-05" (month-first
        ' culture) and "19:05:00". A date in the monitor's dd/MM/yyyy form, such as fecha_mon, is
        ' read day first in any culture.
        Dim fecha_dia As DateTime
        If Not DateTime.TryParseExact(fecha_d, "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, fecha_dia) Then fecha_dia = DateTime.Parse(fecha_d)
        Dim fecha_hist As String = Format(fecha_dia , "yyyy-MM-dd")
        Dim hora_hist As String = Format(DateTime.Parse(hora_d) , "HH:mm:ss")

        

        ' The shared rst55 is closed when open before the write; whatever was reading it has to
        ' reopen it.
        If Not rst55 Is Nothing Then If rst55.State > 0 Then rst55.Close()
        Dim bds As New ADODB.Connection
        Dim db_name As String
        Dim rst_data As ADODB.Recordset
        
        Try
            ' Spaces are removed after the check, so "12 AB" is written to table t_12ABhistoria.
            cuenta = val_cuenta(cuenta)
            db_name = "hst_Tellatra"
            
            ' Same retry loop as hist_aud: a failed schemata lookup is tried once more after the
            ' shared base_ver is rebuilt.
            Dim intentos As Integer = 0
            Do 
                Try
                    rst_data = new ADODB.Recordset
                    rst_data.Open("select schema_name from schemata WHERE schema_name = '" & db_name & "'", base_ver)
                    If rst_data.EOF Then
                        If crear_basdat(base_ver, db_name) = True Then
                            If carga_db(bds, db_name) = True Then
                            End If
                        End If
                    Else
                        carga_db(bds,db_name)
                    End If
                    rst_data.close()
                    rst_data =  Nothing
                    Exit Do
                Catch exp as Exception
                    If rst_data IsNot Nothing Then
                        If rst_data.State > 0 Then
                            rst_data.Close()
                        Else
                            rst_data = nothing
                        End If

                    End If
                    Err.Clear()
                    If base_ver IsNot Nothing Then
                        If base_ver.State > 0 Then
                            base_ver.Close()
                        Else
                            base_ver = Nothing
                        End If

                    End If
                    base_datver()
                    intentos += 1
                    If intentos > 1 Then Throw
                End Try


            Loop
            
            Try
                ' The table name is assembled from the account because identifiers cannot be bound
                ' as parameters; cuenta_tabla has already limited it to identifier characters.
                bds.Execute("CREATE TABLE if not exists t_" & cuenta & "historia (fecha  VARCHAR(255)  NULL,hora  TIME  NULL,fecha_d  VARCHAR(255)   NULL,fecha_organizacion  VARCHAR(25)  NULL,hora_organizacion  VARCHAR(25)  NULL,fecha_recepcion  VARCHAR(25)  NULL,hora_recepcion  VARCHAR(25)  NULL,fecha_despacho  VARCHAR(25)  NULL,hora_despacho  VARCHAR(25)  NULL,hora_apertura1  VARCHAR(25)  NULL,hora_apertura2  VARCHAR(25)  NULL,hora_cierre1  VARCHAR(25)  NULL,hora_cierre2  VARCHAR(25)  NULL,centro_costos  VARCHAR(25)  NULL,hora_d  TIME   NULL,nombre  VARCHAR(255)  NULL,particion  VARCHAR(255)  NULL,tipo  VARCHAR(255)  NULL,codigo  VARCHAR(255)  NULL,descripcion  VARCHAR(1000)  NULL,comentario  text  NULL,num_part  VARCHAR(255)  NULL,cuenta_mst  VARCHAR(255)  NULL,prioridad  VARCHAR(255)  NULL,receptor  VARCHAR(5)  NULL,linea  VARCHAR(5)  NULL,clacificar  VARCHAR(255)  NULL, opr  VARCHAR(255)  NULL, id serial)")
            Catch ex As Exception
                Err.Clear()
                ' A failed CREATE TABLE sends the event to re_hist_dat, and then this method still
                ' continues with the ALTER statements and the insert.
                re_hist_dat(cuenta,num_part,codigo,tipo,prioridad,descripcion,nom_cuenta,particion,hora_d,fecha_d,comentario,receptor,linea,clacificar)
            End Try
            
            Try
                ' Each column is added in its own Try: a table that lacks the column gains it, and
                ' on a table that already has it MySQL raises a duplicate-column error that is
                ' cleared, so the statements are harmless to repeat on every event.
                bds.Execute("alter table t_" & cuenta & "historia add clacificar varchar(255) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add fecha_organizacion varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_organizacion varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add fecha_recepcion varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_recepcion varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try

            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_apertura1 varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_despacho varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add fecha_despacho varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_apertura2 varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_cierre1 varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_cierre2 varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add centro_costos varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try

            
            ' The centro de costos comes from the cliente table in dbs, matched on the account
            ' after its spaces were removed; no row, or a NULL value, leaves an empty string
            ' because DBNull.ToString returns "".
            Dim rst_cl As New ADODB.Recordset
            Dim cent_cost As String = ""
            rst_cl.Open(comando_sql(dbs, "select cuenta,cent_cost from cliente where cuenta = ?", cuenta), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Not rst_cl.EOF Then
                cent_cost = rst_cl.Fields("cent_cost").Value.ToString()
            End If
            rst_cl.Close()
            rst_cl = Nothing
            Try
                ' Column mapping: fecha and hora, plus the organizacion and recepcion pairs, get
                ' the event's own date and time, while fecha_d, hora_d and the despacho pair get
                ' the monitoring clock values fecha_mon and hora_mon. opr comes from operador_trn,
                ' and the apertura and cierre columns are left NULL.
                comando_sql(bds, "insert into t_" & cuenta & "historia (cuenta_mst,fecha,prioridad,hora,nombre,particion,tipo,codigo,descripcion,num_part,hora_d,fecha_d,comentario,opr,receptor,linea,clacificar,fecha_organizacion,hora_organizacion,fecha_recepcion,hora_recepcion,fecha_despacho,hora_despacho,centro_costos) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cuenta, fecha_hist, prioridad, hora_hist, nom_cuenta, particion, tipo, codigo, descripcion, num_part, hora_mon, fecha_mon, comentario, operador_trn, receptor, linea, clacificar, fecha_hist, hora_hist, fecha_hist, hora_hist, fecha_mon, hora_mon, cent_cost).Execute()
            Catch ex As Exception
                Err.Clear()
                ' An insert failure hands the event to re_hist_dat; the connection is still closed
                ' afterwards on this path.
                re_hist_dat(cuenta,num_part,codigo,tipo,prioridad,descripcion,nom_cuenta,particion,hora_d,fecha_d,comentario,receptor,linea,clacificar)
            End Try
            
            ' The private connection is closed after every normal run, so each event opens and
            ' closes its own connection.
            bds.Close()
            bds = Nothing
        Catch ex As Exception
            If bds.State > 0 Then
                bds.Close()
                bds = Nothing
            End If
            ' Any other failure, such as a failing cliente lookup, also passes the event on to
            ' re_hist_dat after closing the connection when it is open.
            re_hist_dat(cuenta,num_part,codigo,tipo,prioridad,descripcion,nom_cuenta,particion,hora_d,fecha_d,comentario,receptor,linea,clacificar)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Forwards an event that hist_dat or hist_dat_id could not store to hist_dat_id. The values
    ''' pass through as the texts they were given, so a priority that is not a whole number or a
    ''' day-first date cannot fail here; hist_dat_id parses them. The retry runs once: a failure
    ''' inside it does not call hist_dat_id again.
    ''' </summary>
    Private Sub re_hist_dat(cuenta As string, num_part As string, codigo As String, tipo As String, prioridad As String, descripcion As String, nom_cuenta As String, particion As String, hora_d As String, fecha_d As String, comentario As String, receptor As String, linea As String, clacificar As String)
            If hist_reintento Then Exit Sub
            hist_reintento = True
            Try
                hist_dat_id(cuenta,num_part,codigo,tipo,prioridad,descripcion,nom_cuenta,particion,hora_d,fecha_d,comentario,receptor,linea,clacificar)
            Finally
                hist_reintento = False
            End Try
    End sub

    <ThreadStatic()> Private hist_reintento As Boolean

    ''' <summary>
    ''' Same storage steps as hist_dat, taking the event fields as separate arguments instead of an
    ''' array: account check, database retry loop, table and column creation, cent_cost lookup and
    ''' insert into t_&lt;account&gt;historia, with failures passed to re_hist_dat.
    ''' </summary>
    Public Sub hist_dat_id(cuenta As string, num_part As string, codigo As String, tipo As String, prioridad As String, descripcion As String, nom_cuenta As String, particion As String, hora_d As String, fecha_d As String, comentario As String, receptor As String, linea As String, clacificar As String)
        ' Accounts that cannot form a table name are dropped silently, since this is a Sub with no
        ' result.
        If Not cuenta_tabla(cuenta) Then Exit Sub
    
        Dim fecha_dia As DateTime
        If Not DateTime.TryParseExact(fecha_d, "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, fecha_dia) Then fecha_dia = DateTime.Parse(fecha_d)
        Dim fecha_hist As String = Format(fecha_dia , "yyyy-MM-dd")
        Dim hora_hist As String = Format(DateTime.Parse(hora_d) , "HH:mm:ss")
        

        ' The shared rst55 is closed before writing, as in hist_dat.
        If Not rst55 Is Nothing Then If rst55.State > 0 Then rst55.Close()
        Dim bds As New ADODB.Connection
        Dim db_name As String
        Dim rst_data As ADODB.Recordset

        Try
            cuenta = val_cuenta(cuenta)
            db_name = "hst_Tellatra"

            ' After a failed schemata lookup the shared base_ver is rebuilt and the check is
            ' repeated once.
            Dim intentos As Integer = 0
            Do 
                Try
                    rst_data = new ADODB.Recordset
                    rst_data.Open("select schema_name from schemata WHERE schema_name = '" & db_name & "'", base_ver)
                    If rst_data.EOF Then
                        If crear_basdat(base_ver, db_name) = True Then
                            If carga_db(bds, db_name) = True Then
                            End If
                        End If
                    Else
                        carga_db(bds,db_name)
                    End If
                    rst_data.close()
                    rst_data =  Nothing
                    Exit Do
                Catch exp as Exception
                    If rst_data IsNot Nothing Then
                        If rst_data.State > 0 Then
                            rst_data.Close()
                        Else
                            rst_data = nothing
                        End If

                    End If
                    Err.Clear()
                    If base_ver IsNot Nothing Then
                        If base_ver.State > 0 Then
                            base_ver.Close()
                        Else
                            base_ver = Nothing
                        End If

                    End If
                    base_datver()
                    intentos += 1
                    If intentos > 1 Then Throw
                End Try


            Loop

            Try
                ' Identical table definition to hist_dat, so both methods keep writing the same
                ' column layout.
                bds.Execute("CREATE TABLE if not exists t_" & cuenta & "historia (fecha  VARCHAR(255)  NULL,hora  TIME  NULL,fecha_d  VARCHAR(255)   NULL,fecha_organizacion  VARCHAR(25)  NULL,hora_organizacion  VARCHAR(25)  NULL,fecha_recepcion  VARCHAR(25)  NULL,hora_recepcion  VARCHAR(25)  NULL,fecha_despacho  VARCHAR(25)  NULL,hora_despacho  VARCHAR(25)  NULL,hora_apertura1  VARCHAR(25)  NULL,hora_apertura2  VARCHAR(25)  NULL,hora_cierre1  VARCHAR(25)  NULL,hora_cierre2  VARCHAR(25)  NULL,centro_costos  VARCHAR(25)  NULL,hora_d  TIME   NULL,nombre  VARCHAR(255)  NULL,particion  VARCHAR(255)  NULL,tipo  VARCHAR(255)  NULL,codigo  VARCHAR(255)  NULL,descripcion  VARCHAR(1000)  NULL,comentario  text  NULL,num_part  VARCHAR(255)  NULL,cuenta_mst  VARCHAR(255)  NULL,prioridad  VARCHAR(255)  NULL,receptor  VARCHAR(5)  NULL,linea  VARCHAR(5)  NULL,clacificar  VARCHAR(255)  NULL, opr  VARCHAR(255)  NULL, id serial)")
            Catch ex As Exception
                Err.Clear()
                
                        ' A failed CREATE TABLE passes the event back through re_hist_dat, which
                        ' calls this method again with the same values.
                        re_hist_dat(cuenta,num_part,codigo,tipo,prioridad,descripcion,nom_cuenta,particion,hora_d,fecha_d,comentario,receptor,linea,clacificar)
                        
            End Try
            Try
                ' Adds columns missing from an existing table; duplicate-column errors on later
                ' events are cleared.
                bds.Execute("alter table t_" & cuenta & "historia add clacificar varchar(255) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add fecha_organizacion varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_organizacion varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add fecha_recepcion varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_recepcion varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try

            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_apertura1 varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_despacho varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add fecha_despacho varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_apertura2 varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_cierre1 varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add hora_cierre2 varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                bds.Execute("alter table t_" & cuenta & "historia add centro_costos varchar(25) null")
            Catch ex As Exception
                Err.Clear()
            End Try

            Dim rst_cl As New ADODB.Recordset
            Dim cent_cost As String = ""
            ' Centro de costos lookup on dbs, matched on the account after its spaces were
            ' removed.
            rst_cl.Open(comando_sql(dbs, "select cuenta,cent_cost from cliente where cuenta = ?", cuenta), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Not rst_cl.EOF Then
                cent_cost = rst_cl.Fields("cent_cost").Value.ToString()
            End If
            rst_cl.Close()
            rst_cl = Nothing
            Try
                ' Same column mapping as in hist_dat: event date and time for fecha, hora and the
                ' organizacion and recepcion columns, monitoring clock values for fecha_d, hora_d
                ' and despacho.
                comando_sql(bds, "insert into t_" & cuenta & "historia (cuenta_mst,fecha,prioridad,hora,nombre,particion,tipo,codigo,descripcion,num_part,hora_d,fecha_d,comentario,opr,receptor,linea,clacificar,fecha_organizacion,hora_organizacion,fecha_recepcion,hora_recepcion,fecha_despacho,hora_despacho,centro_costos) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cuenta, fecha_hist, prioridad, hora_hist, nom_cuenta, particion, tipo, codigo, descripcion, num_part, hora_mon, fecha_mon, comentario, operador_trn, receptor, linea, clacificar, fecha_hist, hora_hist, fecha_hist, hora_hist, fecha_mon, hora_mon, cent_cost).Execute()
            Catch ex As Exception
                Err.Clear()
                
                        ' A failed insert passes the event back through re_hist_dat.
                        re_hist_dat(cuenta,num_part,codigo,tipo,prioridad,descripcion,nom_cuenta,particion,hora_d,fecha_d,comentario,receptor,linea,clacificar)
                
            End Try
        
        
            bds.Close()
            bds = Nothing
        Catch ex As Exception
            If bds.State > 0 Then
                bds.Close()
                bds = Nothing
            End If
            ' Failures outside the inner blocks close the connection when it is open and hand the
            ' event to re_hist_dat before clearing the error.
            re_hist_dat(cuenta,num_part,codigo,tipo,prioridad,descripcion,nom_cuenta,particion,hora_d,fecha_d,comentario,receptor,linea,clacificar)
            Err.Clear()
        End Try
   End Sub

End Module
