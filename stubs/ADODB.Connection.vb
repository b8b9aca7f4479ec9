' Stands in for the ADODB COM library (ADO 2.x), handing on to MySqlConnector and Mono.Data.Sqlite.
' An ODBC string ("Driver={mysql odbc ...}; Server=..; PORT=..; Database=..; UID=..; PWD=..") reaches MySQL/MariaDB
' through MySqlConnector; a Jet string ("Provider=Microsoft.Jet.OLEDB.4.0; data source=<file>") reaches an SQLite file
' at that path through Mono.Data.Sqlite.
Imports System.Data.Common
Imports MySqlConnector

Namespace ADODB

    Public Class Connection
        Private cn As DbConnection
        Friend IsSqlite As Boolean
        ' One statement at a time per connection, so threads sharing a connection wait for each other.
        Friend ReadOnly Gate As New Object

        Public Property ConnectionString As String = ""
        Public Property CommandTimeout As Integer = 30

        ''' <summary>
        ''' Reports only open or closed, whereas ADO's State can also carry the connecting,
        ''' executing and fetching flags.
        ''' </summary>
        Public ReadOnly Property State As Integer
            Get
                Return If(cn IsNot Nothing AndAlso cn.State = ConnectionState.Open, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        ''' <summary>
        ''' Options is ignored in this stub, so adAsyncConnect still opens synchronously, unlike
        ''' ADO.
        ''' </summary>
        Public Sub Open(Optional ConnectionString As String = "", Optional UserID As String = "", Optional Password As String = "", Optional Options As Integer = -1)
            If State <> ObjectStateEnum.adStateClosed Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Dim keys As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each part As String In Me.ConnectionString.Split(";"c)
                Dim i As Integer = part.IndexOf("="c)
                If i > 0 Then keys(part.Substring(0, i).Trim()) = part.Substring(i + 1).Trim()
            Next
            Dim provider As String = Pick(keys, "provider").ToLowerInvariant()
            ' An ACE provider string is also sent to SQLite in this stub, so the data source file
            ' is opened as an SQLite database; real ADO would open it through the Access engine.
            If provider.Contains("jet") OrElse provider.Contains("ace.") Then
                IsSqlite = True
                cn = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & LocalPath(Pick(keys, "data source")))
            Else
                IsSqlite = False
                Dim b As New MySqlConnectionStringBuilder With {
                    .Server = Pick(keys, "server", "host"), .Database = Pick(keys, "database", "db"),
                    .UserID = If(UserID <> "", UserID, Pick(keys, "uid", "user", "user id")),
                    .Password = If(Password <> "", Password, Pick(keys, "pwd", "password")),
                    .AllowUserVariables = True, .ConvertZeroDateTime = True, .GuidFormat = MySqlGuidFormat.None,
                    .AllowPublicKeyRetrieval = True, .DefaultCommandTimeout = CUInt(Math.Max(0, CommandTimeout))}
                If Pick(keys, "port") <> "" Then b.Port = CUInt(Pick(keys, "port"))
                cn = New MySqlConnection(b.ConnectionString)
            End If
            Try
                cn.Open()
            Catch
                cn.Dispose()
                cn = Nothing
                Throw
            End Try
        End Sub

        Private Shared Function Pick(keys As Dictionary(Of String, String), ParamArray names() As String) As String
            For Each n As String In names
                If keys.ContainsKey(n) Then Return keys(n)
            Next
            Return ""
        End Function

        ' Windows paths written with \ become / where that is the separator.
        Friend Shared Function LocalPath(p As String) As String
            Return If(IO.Path.DirectorySeparatorChar = "/"c, p.Replace("\"c, "/"c), p)
        End Function

        Public Sub Close()
            If State = ObjectStateEnum.adStateClosed Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            SyncLock Gate
                cn.Close()
                cn.Dispose()
                cn = Nothing
            End SyncLock
        End Sub

        ' Runs a statement; returns a read-only Recordset, which is closed (State 0) when the statement gives no rows.
        Public Function Execute(CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional Options As Integer = -1) As Recordset
            Dim rs As New Recordset
            rs.OpenQuery(Me, CommandText, Nothing, Nothing, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
            RecordsAffected = rs.Affected
            Return rs
        End Function

        ' adSchemaTables: TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, TABLE_TYPE ("TABLE"/"VIEW"); Restrictions is
        ' {catalog, schema, table name, table type}, Nothing for any.
        Public Function OpenSchema(Schema As SchemaEnum, Optional Restrictions As Object = Nothing, Optional SchemaID As Object = Nothing) As Recordset
            ' This stub serves only adSchemaTables, and any other schema throws
            ' NotSupportedException; ADO's OpenSchema also answers schemas such as adSchemaColumns
            ' where the provider supports them.
            If Schema <> SchemaEnum.adSchemaTables Then Throw New NotSupportedException("Object or provider is not capable of performing requested operation.")
            Dim sql As String
            If IsSqlite Then
                sql = "select null as TABLE_CATALOG, null as TABLE_SCHEMA, name as TABLE_NAME, upper(type) as TABLE_TYPE from sqlite_master where type in ('table','view') and name not like 'sqlite%'"
            Else
                sql = "select table_schema as TABLE_CATALOG, null as TABLE_SCHEMA, table_name as TABLE_NAME, case table_type when 'BASE TABLE' then 'TABLE' when 'VIEW' then 'VIEW' else 'SYSTEM TABLE' end as TABLE_TYPE from information_schema.tables where table_schema = database()"
            End If
            sql = "select * from (" & sql & ") s where 1 = 1"
            Dim args As New List(Of Object)
            Dim r() As Object = If(TryCast(Restrictions, Object()), New Object() {})
            Dim names() As String = {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
            For i As Integer = 0 To Math.Min(r.Length, 4) - 1
                If r(i) IsNot Nothing AndAlso Not IsDBNull(r(i)) Then
                    sql &= " and upper(" & names(i) & ") = upper(?)"
                    args.Add(CStr(r(i)))
                End If
            Next
            Dim rs As New Recordset
            rs.OpenQuery(Me, sql & " order by TABLE_NAME", args, Nothing, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            Return rs
        End Function

        ' Runs sql with ? markers bound in order to args; returns the first result set as a DataTable (Nothing when
        ' the statement gives no rows). Columns carry their base table/column and key flags in ExtendedProperties,
        ' the field name in Caption; TIME values come back as Date on 1899-12-30, as ADO gives them.
        Friend Function Query(sql As String, args As IList(Of Object), ByRef affected As Integer) As DataTable
            SyncLock Gate
                If State = ObjectStateEnum.adStateClosed Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
                Using cmd As DbCommand = cn.CreateCommand()
                    cmd.CommandText = sql
                    cmd.CommandTimeout = CommandTimeout
                    If args IsNot Nothing Then
                        For Each a As Object In args
                            Dim p As DbParameter = cmd.CreateParameter()
                            p.Value = If(a Is Nothing, DBNull.Value, a)
                            cmd.Parameters.Add(p)
                        Next
                    End If
                    Dim t As DataTable = Nothing
                    Using rd As DbDataReader = cmd.ExecuteReader()
                        Do
                            If t Is Nothing AndAlso rd.FieldCount > 0 Then t = Load(rd)
                        Loop While rd.NextResult()
                        affected = rd.RecordsAffected
                    End Using
                    Return t
                End Using
            End SyncLock
        End Function

        Friend Function LastId() As Object
            Return Query(If(IsSqlite, "select last_insert_rowid()", "select last_insert_id()"), Nothing, 0).Rows(0)(0)
        End Function

        Private Shared Function Load(rd As DbDataReader) As DataTable
            Dim t As New DataTable
            Dim sch As DataTable = rd.GetSchemaTable()
            For i As Integer = 0 To rd.FieldCount - 1
                Dim name As String = rd.GetName(i), ty As Type = rd.GetFieldType(i)
                Dim isTime As Boolean = ty Is GetType(TimeSpan)
                If isTime Then ty = GetType(Date)
                Dim cname As String = name, n As Integer = 1
                While cname = "" OrElse t.Columns.Contains(cname)
                    cname = name & "_" & n
                    n += 1
                End While
                Dim c As DataColumn = t.Columns.Add(cname, If(ty, GetType(Object)))
                c.Caption = name
                c.ExtendedProperties("time") = isTime
                If sch IsNot Nothing AndAlso i < sch.Rows.Count Then
                    Dim s As DataRow = sch.Rows(i)
                    c.ExtendedProperties("tbl") = SchemaText(s, "BaseTableName")
                    c.ExtendedProperties("col") = SchemaText(s, "BaseColumnName")
                    c.ExtendedProperties("key") = SchemaText(s, "IsKey") = "True"
                    c.ExtendedProperties("auto") = SchemaText(s, "IsAutoIncrement") = "True"
                End If
            Next
            Dim vals(rd.FieldCount - 1) As Object
            t.BeginLoadData()
            While rd.Read()
                For i As Integer = 0 To vals.Length - 1
                    Dim v As Object = rd.GetValue(i)
                    If TypeOf v Is TimeSpan Then v = New Date(1899, 12, 30).Add(DirectCast(v, TimeSpan))
                    vals(i) = v
                Next
                t.Rows.Add(vals)
            End While
            t.EndLoadData()
            t.AcceptChanges()
            Return t
        End Function

        Private Shared Function SchemaText(s As DataRow, col As String) As String
            If Not s.Table.Columns.Contains(col) OrElse IsDBNull(s(col)) Then Return ""
            Return CStr(s(col))
        End Function
    End Class

End Namespace
