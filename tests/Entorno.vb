Imports System.Reflection

''' <summary>
''' What the login does behind the registration check, once per test run: the server settings row in
''' the local settings file (as Frm_server saves it), frmpass.base_dat reading it, and carga_db and
''' base_datver opening dbs and base_ver. The MariaDB of scripts/db.sh holds the schema.
''' </summary>
Friend Module Entorno
    Private listo As Boolean

    Friend Sub Preparar()
        If listo Then Exit Sub
        ' As frmpass_Load does before anything else.
        Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("es-ES")
        Globalization.CultureInfo.DefaultThreadCurrentUICulture = New Globalization.CultureInfo("es-ES")
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Dim carpeta = Environ("appdata") & "\tellatra"
        IO.Directory.CreateDirectory(carpeta.Replace("\", "/"))
        Dim cn = ArchivoDelServidor(carpeta)
        cn.Execute("delete from serv_com")
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        cmd.CommandText = "insert into serv_com (campo_srv, campo_usr, campo_psw, campo_port, lenguaje, justphone) values (?, ?, ?, ?, ?, ?)"
        Dim puerto = If(Environ("DB_PORT"), "")
        For Each v In {"127.0.0.1", "tellatra", "tellatra", If(puerto = "", "3306", puerto), "Español", "True"}
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(v), v))
        Next
        cmd.Execute()
        cn.Close()
        LlamarPrivado(New frmpass, "base_dat")
        dbs = New ADODB.Connection
        carga_db(dbs, "tellatra")
        base_datver()
        fecha_mon = Format(Now, "dd/MM/yyyy")
        hora_mon = Format(Now, "HH:mm:ss")
        operador_trn = "PRUEBA"
        listo = True
    End Sub

    ''' <summary>The settings file server.dll in carpeta, opened, with the serv_com table the login reads.</summary>
    Friend Function ArchivoDelServidor(carpeta As String) As ADODB.Connection
        ArchivoDelServidor = New ADODB.Connection
        ArchivoDelServidor.Open("Provider = Microsoft.Jet.OLEDB.4.0; data source=" & carpeta & "\server.dll")
        ArchivoDelServidor.Execute("create table if not exists serv_com(campo_srv VARCHAR(255) NULL,campo_usr VARCHAR(255) NULL,campo_port VARCHAR(255) NULL,lenguaje VARCHAR(255) NULL,justphone VARCHAR(10) NULL,campo_psw VARCHAR(255) NULL)")
    End Function

    Private Function Comando(texto As String, valores() As Object) As ADODB.Command
        Comando = New ADODB.Command
        Comando.ActiveConnection = dbs
        Comando.CommandText = texto
        For Each v In valores
            Dim t As String = CStr(v)
            Comando.Parameters.Append(Comando.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(t)), t))
        Next
    End Function

    ''' <summary>Runs a statement on tellatra with its values bound as parameters.</summary>
    Friend Sub Sql(texto As String, ParamArray valores() As Object)
        Comando(texto, valores).Execute()
    End Sub

    ''' <summary>First column of the first row of a query on tellatra ("" when there is none).</summary>
    Friend Function Valor(texto As String, ParamArray valores() As Object) As String
        Dim rs As New ADODB.Recordset
        rs.Open(Comando(texto, valores), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        Valor = If(rs.EOF, "", rs.Fields(0).Value.ToString())
        rs.Close()
    End Function

    Friend Function LlamarPrivado(objeto As Object, nombre As String, ParamArray args() As Object) As Object
        Return objeto.GetType().GetMethod(nombre, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(objeto, args)
    End Function
End Module
