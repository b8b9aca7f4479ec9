' Stands in for the ADODB COM library (ADO 2.x), handing on to MySqlConnector and Mono.Data.Sqlite.
' A Recordset reads its whole result into a DataTable at Open and walks it in memory; Filter, Find and Sort take
' ADO's criteria syntax (DataColumn expressions: =, <>, and, or, like '*x*'). AddNew/Update/Delete write back to the
' table the query reads (its primary key when the result has one, else all original column values, one row).
Imports System.Text.RegularExpressions

Namespace ADODB

    Public Class Recordset
        Private tbl As DataTable
        Private view As New List(Of DataRow)
        Private pos As Integer
        Private opened As Boolean
        Private conn As Connection
        Private srcSql As String
        Private srcArgs As List(Of Object)
        Private srcCmd As Command
        Private mode As EditModeEnum
        Private ReadOnly dirty As New HashSet(Of Integer)
        Private addFrom As Integer
        Private _filter As Object = ""
        Private _sort As String = ""
        Friend Affected As Integer

        Public ReadOnly Property Fields As Fields
        Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer
        Public Property CursorType As CursorTypeEnum = CursorTypeEnum.adOpenForwardOnly
        Public Property LockType As LockTypeEnum = LockTypeEnum.adLockReadOnly
        Public Property ActiveConnection As Object

        Public Sub New()
            Fields = New Fields(Me)
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return Fields(Index)
            End Get
        End Property

        Public ReadOnly Property State As Integer
            Get
                Return If(opened, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        Public ReadOnly Property EditMode As EditModeEnum
            Get
                Return mode
            End Get
        End Property

        ' Source: SQL text or a Command (then ActiveConnection may be left out); after Fields.Append, Open without a
        ' connection opens an in-memory recordset.
        Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional Options As Integer = -1)
            ' Options is ignored here, whereas ADO reads it as a hint for how to evaluate Source.
            ' CursorLocation is stored but never consulted, so every recordset behaves alike
            ' whatever location is set.
            If opened Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            If ActiveConnection IsNot Nothing Then Me.ActiveConnection = ActiveConnection
            Dim cmd As Command = TryCast(Source, Command)
            If cmd IsNot Nothing Then
                OpenQuery(If(cmd.ActiveConnection, TryCast(Me.ActiveConnection, Connection)), cmd.CommandText, Nothing, cmd, CursorType, LockType)
            ElseIf Source Is Nothing OrElse TypeOf Source Is String AndAlso CStr(Source) = "" OrElse Me.ActiveConnection Is Nothing AndAlso tbl IsNot Nothing Then
                ' Appended fields and no connection: in memory, any source text is ignored.
                If tbl Is Nothing Then tbl = New DataTable
                conn = Nothing
                If CursorType <> CursorTypeEnum.adOpenUnspecified Then Me.CursorType = CursorType
                If LockType <> LockTypeEnum.adLockUnspecified Then Me.LockType = LockType
                opened = True
                Rebuild()
            Else
                OpenQuery(TryCast(Me.ActiveConnection, Connection), CStr(Source), Nothing, Nothing, CursorType, LockType)
            End If
        End Sub

        Friend Sub OpenQuery(c As Connection, sql As String, args As List(Of Object), cmd As Command, ct As CursorTypeEnum, lt As LockTypeEnum)
            If c Is Nothing Then Throw New InvalidOperationException("The connection cannot be used to perform this operation. It is either closed or invalid in this context.")
            If ct <> CursorTypeEnum.adOpenUnspecified Then CursorType = ct
            If lt <> LockTypeEnum.adLockUnspecified Then LockType = lt
            conn = c
            ActiveConnection = c
            srcSql = sql
            srcArgs = args
            srcCmd = cmd
            Run()
        End Sub

        Private Sub Run()
            Dim t As DataTable = conn.Query(srcSql, If(srcCmd IsNot Nothing, srcCmd.Parameters.Values(), srcArgs), Affected)
            mode = EditModeEnum.adEditNone
            dirty.Clear()
            If t Is Nothing Then
                ' A statement that gives no rows leaves the recordset closed, as ADO does.
                opened = False
                tbl = Nothing
                view = New List(Of DataRow)
                Return
            End If
            tbl = t
            opened = True
            Rebuild()
        End Sub

        Private Sub Rebuild()
            Dim f As String = If(_filter Is Nothing OrElse Not TypeOf _filter Is String, "", CStr(_filter).Trim())
            If f = "" AndAlso _sort = "" Then
                view = tbl.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted).ToList()
            Else
                view = New DataView(tbl, f, _sort, DataViewRowState.CurrentRows).Cast(Of DataRowView)().Select(Function(v) v.Row).ToList()
            End If
            pos = 0
        End Sub

        Public Sub Requery(Optional Options As Integer = -1)
            Check()
            mode = EditModeEnum.adEditNone
            dirty.Clear()
            If conn Is Nothing Then
                Rebuild()
            Else
                Run()
            End If
        End Sub

        Public Sub Close()
            ' A pending AddNew or edit is discarded without an error here, whereas ADO raises an
            ' error when Close is called while an edit is in progress in immediate update mode.
            Check()
            opened = False
            mode = EditModeEnum.adEditNone
            dirty.Clear()
            tbl = Nothing
            view = New List(Of DataRow)
            _filter = ""
            _sort = ""
        End Sub

        ' "" or 0 clears it; a string is ADO criteria ("cuenta = '0001' and num_part = '001'", "nombre like '*x*'").
        Public Property Filter As Object
            Get
                Return _filter
            End Get
            Set(value As Object)
                Check()
                Flush()
                ' Only string criteria are kept. Any other value clears the filter here, including
                ' the FilterGroupEnum constants and bookmark arrays that ADO accepts as filters.
                _filter = If(TypeOf value Is String, value, "")
                Rebuild()
            End Set
        End Property

        ' "fecha desc, hora desc"
        Public Property Sort As String
            Get
                Return _sort
            End Get
            Set(value As String)
                Check()
                Flush()
                _sort = If(value, "")
                Rebuild()
            End Set
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                Check()
                Return view.Count = 0 OrElse pos >= view.Count
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                Check()
                Return view.Count = 0 OrElse pos < 0
            End Get
        End Property

        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException(NoCurrent)
            Flush()
            If Not Purge() Then pos += 1
        End Sub

        Public Sub MovePrevious()
            ' CursorType is never checked, so this moves back even on an adOpenForwardOnly
            ' recordset, where ADO raises an error instead.
            If BOF Then Throw New InvalidOperationException(NoCurrent)
            Flush()
            Purge()
            pos -= 1
        End Sub

        Public Sub MoveFirst()
            Check()
            Flush()
            Purge()
            pos = 0
        End Sub

        Public Sub MoveLast()
            Check()
            Flush()
            Purge()
            pos = Math.Max(view.Count - 1, 0)
        End Sub

        ' Moves to the next row matching the criteria (searching from the current row after SkipRecords), or to EOF
        ' (BOF when searching backwards) when none matches.
        Public Sub Find(Criteria As String, Optional SkipRecords As Integer = 0, Optional SearchDirection As SearchDirectionEnum = SearchDirectionEnum.adSearchForward, Optional Start As Object = Nothing)
            ' Start is ignored here, whereas ADO takes a bookmark there to begin the search from.
            ' Criteria go through DataTable.Select, so criteria over several columns joined by
            ' and/or are accepted, while ADO's Find allows only one column.
            Check()
            Flush()
            Purge()
            Dim hits As New HashSet(Of DataRow)(tbl.Select(Criteria))
            If SearchDirection = SearchDirectionEnum.adSearchBackward Then
                Dim i As Integer = Math.Min(pos, view.Count - 1) - SkipRecords
                While i >= 0 AndAlso Not hits.Contains(view(i))
                    i -= 1
                End While
                pos = i
            Else
                Dim i As Integer = Math.Max(pos, 0) + SkipRecords
                While i < view.Count AndAlso Not hits.Contains(view(i))
                    i += 1
                End While
                pos = Math.Min(i, view.Count)
            End If
        End Sub

        Public Sub AddNew(Optional FieldList As Object = Nothing, Optional Values As Object = Nothing)
            ' FieldList and Values are ignored here, whereas ADO assigns them to the new row and
            ' saves it at once.
            Check()
            CheckWritable()
            Flush()
            Purge()
            addFrom = pos
            Dim r As DataRow = tbl.NewRow()
            tbl.Rows.Add(r)
            view.Add(r)
            pos = view.Count - 1
            mode = EditModeEnum.adEditAdd
            dirty.Clear()
        End Sub

        ' Writes the pending new or changed row (to the database when the recordset came from one).
        Public Sub Update(Optional Fields As Object = Nothing, Optional Values As Object = Nothing)
            ' Fields and Values are ignored here, whereas ADO assigns them to the current row
            ' before saving.
            Check()
            If mode = EditModeEnum.adEditNone Then Return
            Dim r As DataRow = view(pos)
            If conn IsNot Nothing Then WriteRow(r)
            r.AcceptChanges()
            mode = EditModeEnum.adEditNone
            dirty.Clear()
        End Sub

        Public Sub CancelUpdate()
            Check()
            If mode = EditModeEnum.adEditAdd Then
                Dim r As DataRow = view(pos)
                view.RemoveAt(pos)
                tbl.Rows.Remove(r)
                pos = Math.Min(addFrom, view.Count)
            ElseIf mode = EditModeEnum.adEditInProgress Then
                view(pos).RejectChanges()
            End If
            mode = EditModeEnum.adEditNone
            dirty.Clear()
        End Sub

        ' Deletes the current row (in the database too); it stays current, unreadable, until the next move.
        Public Sub Delete(Optional AffectRecords As Integer = 1)
            ' AffectRecords is ignored and only the current row is deleted, whereas ADO also
            ' accepts adAffectGroup to delete every row that passes the current Filter.
            Dim r As DataRow = Current()
            CheckWritable()
            If mode = EditModeEnum.adEditAdd Then
                CancelUpdate()
                Return
            End If
            If mode = EditModeEnum.adEditInProgress Then CancelUpdate()
            If conn IsNot Nothing Then
                Dim t As String = TargetTable(), args As New List(Of Object)
                Dim sql As String = "delete from " & Q(t) & " where " & WhereFor(r, t, args)
                conn.Query(sql, args, Affected)
                If Affected = 0 Then Throw New InvalidOperationException("Key value for this row was changed or deleted at the data store. The local row is now deleted.")
            End If
            If r.RowState = DataRowState.Added Then r.AcceptChanges()
            r.Delete()
        End Sub

        Public Function Clone(Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified) As Recordset
            ' Any LockType is taken for the clone here, whereas ADO allows only adLockUnspecified
            ' or adLockReadOnly.
            Check()
            Dim c As New Recordset With {.tbl = tbl, .conn = conn, .srcSql = srcSql, .srcArgs = srcArgs, .srcCmd = srcCmd, .opened = True,
                                         .ActiveConnection = ActiveConnection, .CursorType = CursorType, .CursorLocation = CursorLocation,
                                         .LockType = If(LockType = LockTypeEnum.adLockUnspecified, Me.LockType, LockType)}
            c.Rebuild()
            Return c
        End Function

        ' adClipString: columns joined by ColumnDelimeter, each row ended by RowDelimeter, from the current row to EOF.
        Public Function GetString(Optional StringFormat As Integer = 2, Optional NumRows As Integer = -1, Optional ColumnDelimeter As String = vbTab, Optional RowDelimeter As String = vbCr, Optional NullExpr As String = "") As String
            Dim sb As New Text.StringBuilder
            Dim n As Integer = 0
            While Not EOF AndAlso (NumRows < 0 OrElse n < NumRows)
                Dim r As DataRow = Current()
                sb.Append(String.Join(ColumnDelimeter, r.ItemArray.Select(Function(v) If(IsDBNull(v), NullExpr, CStr(v)))))
                sb.Append(RowDelimeter)
                pos += 1
                n += 1
            End While
            Return sb.ToString()
        End Function

        ' ---- used by Fields/Field ----

        Friend ReadOnly Property ColumnCount As Integer
            Get
                Return If(tbl Is Nothing, 0, tbl.Columns.Count)
            End Get
        End Property

        Friend Function ColumnIndex(Index As Object) As Integer
            If tbl IsNot Nothing Then
                If TypeOf Index Is String Then
                    For i As Integer = 0 To tbl.Columns.Count - 1
                        If String.Equals(tbl.Columns(i).Caption, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return i
                    Next
                ElseIf Index IsNot Nothing AndAlso CInt(Index) >= 0 AndAlso CInt(Index) < tbl.Columns.Count Then
                    Return CInt(Index)
                End If
            End If
            Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
        End Function

        Friend Function ColumnName(i As Integer) As String
            Return tbl.Columns(i).Caption
        End Function

        Friend Sub AppendColumn(name As String, type As DataTypeEnum)
            If tbl Is Nothing Then tbl = New DataTable
            Dim ty As Type = GetType(Object)
            Select Case type
                Case DataTypeEnum.adChar, DataTypeEnum.adWChar, DataTypeEnum.adVarChar, DataTypeEnum.adVarWChar, DataTypeEnum.adLongVarChar, DataTypeEnum.adLongVarWChar
                    ty = GetType(String)
                Case DataTypeEnum.adInteger : ty = GetType(Integer)
                Case DataTypeEnum.adSmallInt : ty = GetType(Short)
                Case DataTypeEnum.adBigInt : ty = GetType(Long)
                Case DataTypeEnum.adSingle : ty = GetType(Single)
                Case DataTypeEnum.adDouble : ty = GetType(Double)
                Case DataTypeEnum.adCurrency, DataTypeEnum.adDecimal, DataTypeEnum.adNumeric : ty = GetType(Decimal)
                Case DataTypeEnum.adDate, DataTypeEnum.adDBDate, DataTypeEnum.adDBTime, DataTypeEnum.adDBTimeStamp : ty = GetType(Date)
                Case DataTypeEnum.adBoolean : ty = GetType(Boolean)
                Case DataTypeEnum.adLongVarBinary : ty = GetType(Byte())
            End Select
            tbl.Columns.Add(name, ty).Caption = name
        End Sub

        Friend Function GetValue(i As Integer) As Object
            Return Current()(i)
        End Function

        Friend Sub SetValue(i As Integer, value As Object)
            Dim r As DataRow = Current()
            CheckWritable()
            r(i) = Coerce(value, tbl.Columns(i).DataType)
            dirty.Add(i)
            If mode = EditModeEnum.adEditNone Then mode = EditModeEnum.adEditInProgress
        End Sub

        ' ---- helpers ----

        Private Const NoCurrent As String = "Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record."

        Private Sub Check()
            If Not opened Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
        End Sub

        Private Sub CheckWritable()
            If conn IsNot Nothing AndAlso LockType <= LockTypeEnum.adLockReadOnly Then Throw New InvalidOperationException("Current Recordset does not support updating. This may be a limitation of the provider, or of the selected locktype.")
        End Sub

        Private Function Current() As DataRow
            Check()
            If pos < 0 OrElse pos >= view.Count OrElse view(pos).RowState = DataRowState.Deleted OrElse view(pos).RowState = DataRowState.Detached Then Throw New InvalidOperationException(NoCurrent)
            Return view(pos)
        End Function

        ' A pending edit is saved before moving, as ADO does.
        Private Sub Flush()
            If mode <> EditModeEnum.adEditNone Then Update()
        End Sub

        ' Drops deleted rows from the walk; True when the current row was one of them (the next row is then current).
        Private Function Purge() As Boolean
            Dim curDeleted As Boolean = pos >= 0 AndAlso pos < view.Count AndAlso view(pos).RowState = DataRowState.Deleted
            pos -= view.Take(Math.Max(pos, 0)).Count(Function(r) r.RowState = DataRowState.Deleted)
            view.RemoveAll(Function(r) r.RowState = DataRowState.Deleted OrElse r.RowState = DataRowState.Detached)
            Return curDeleted
        End Function

        Private Shared Function Coerce(value As Object, ty As Type) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return DBNull.Value
            If ty Is GetType(Object) OrElse ty.IsInstanceOfType(value) Then Return value
            If ty Is GetType(String) Then Return CStr(value)
            Try
                Return CTypeDynamic(value, ty)
            Catch ex As Exception When TypeOf value Is String AndAlso CStr(value).Trim() = ""
                Return DBNull.Value
            End Try
        End Function

        Private Function Meta(i As Integer, key As String) As Object
            Return tbl.Columns(i).ExtendedProperties(key)
        End Function

        Private Function TargetTable() As String
            For i As Integer = 0 To tbl.Columns.Count - 1
                If CStr(Meta(i, "tbl")) <> "" Then Return CStr(Meta(i, "tbl"))
            Next
            Dim m As Match = Regex.Match(If(srcSql, ""), "\bfrom\s+[`""\[]?([\w$]+)", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New InvalidOperationException("Insufficient base table information for updating or refreshing.")
            Return m.Groups(1).Value
        End Function

        ' Columns of the result that belong to table t.
        Private Function TableColumns(t As String) As List(Of Integer)
            Dim all As IEnumerable(Of Integer) = Enumerable.Range(0, tbl.Columns.Count)
            Dim hasMeta As Boolean = all.Any(Function(i) CStr(Meta(i, "tbl")) <> "")
            Return all.Where(Function(i) Not hasMeta OrElse String.Equals(CStr(Meta(i, "tbl")), t, StringComparison.OrdinalIgnoreCase)).ToList()
        End Function

        Private Function DbName(i As Integer) As String
            Return Q(If(CStr(Meta(i, "col")) <> "", CStr(Meta(i, "col")), tbl.Columns(i).Caption))
        End Function

        Private Function Q(name As String) As String
            Return If(conn.IsSqlite, """" & name.Replace("""", """""") & """", "`" & name.Replace("`", "``") & "`")
        End Function

        ' Values go back to the database as read: Date values of TIME columns become TimeSpan again.
        Private Function ToDb(i As Integer, v As Object) As Object
            If TypeOf v Is Date AndAlso CBool(If(Meta(i, "time"), False)) Then
                Dim d As Date = CDate(v)
                Return If(d.Year > 1 AndAlso d.Year < 1900, d - New Date(1899, 12, 30), d.TimeOfDay)
            End If
            Return v
        End Function

        ' Locates the row as it was read: by the primary key when the result holds it, else by all original values
        ' (floating point and binary columns left out); one row only.
        Private Function WhereFor(r As DataRow, t As String, args As List(Of Object)) As String
            Dim cols As List(Of Integer) = TableColumns(t)
            Dim keys As List(Of Integer) = cols.Where(Function(i) CBool(If(Meta(i, "key"), False))).ToList()
            If keys.Count = 0 Then
                keys = cols.Where(Function(i) Not {GetType(Double), GetType(Single), GetType(Byte()), GetType(Object)}.Contains(tbl.Columns(i).DataType)).ToList()
            End If
            If keys.Count = 0 Then Throw New InvalidOperationException("Insufficient base table information for updating or refreshing.")
            Dim ver As DataRowVersion = If(r.HasVersion(DataRowVersion.Original), DataRowVersion.Original, DataRowVersion.Current)
            Dim w As String = String.Join(" and ", keys.Select(Function(i) DbName(i) & If(conn.IsSqlite, " is ?", " <=> ?")))
            For Each i As Integer In keys
                args.Add(ToDb(i, r(i, ver)))
            Next
            Return If(conn.IsSqlite, "rowid = (select rowid from " & Q(t) & " where " & w & " limit 1)", w & " limit 1")
        End Function

        Private Sub WriteRow(r As DataRow)
            Dim t As String = TargetTable()
            Dim cols As List(Of Integer) = TableColumns(t).Where(Function(i) dirty.Contains(i)).ToList()
            Dim args As List(Of Object) = cols.Select(Function(i) ToDb(i, r(i))).ToList()
            SyncLock conn.Gate
                If mode = EditModeEnum.adEditAdd Then
                    Dim sql As String = "insert into " & Q(t) & " (" & String.Join(", ", cols.Select(AddressOf DbName)) & ") values (" & String.Join(", ", cols.Select(Function(i) "?")) & ")"
                    If cols.Count = 0 Then sql = "insert into " & Q(t) & If(conn.IsSqlite, " default values", " () values ()")
                    conn.Query(sql, args, Affected)
                    ' A generated key is read back into the row.
                    Dim keys As List(Of Integer) = TableColumns(t).Where(Function(i) CBool(If(Meta(i, "auto"), False)) OrElse CBool(If(Meta(i, "key"), False))).ToList()
                    If keys.Count = 1 AndAlso IsDBNull(r(keys(0))) AndAlso {GetType(Integer), GetType(Long), GetType(UInteger), GetType(ULong), GetType(Short), GetType(Object)}.Contains(tbl.Columns(keys(0)).DataType) Then
                        r(keys(0)) = Coerce(conn.LastId(), tbl.Columns(keys(0)).DataType)
                    End If
                ElseIf cols.Count > 0 Then
                    Dim sql As String = "update " & Q(t) & " set " & String.Join(", ", cols.Select(Function(i) DbName(i) & " = ?")) & " where " & WhereFor(r, t, args)
                    conn.Query(sql, args, Affected)
                    If Affected = 0 Then Throw New InvalidOperationException("Row cannot be located for updating. Some values may have been changed since it was last read.")
                End If
            End SyncLock
        End Sub
    End Class

    ' ADO's coclass name; New ADODB.RecordsetClass works like New ADODB.Recordset.
    Public Class RecordsetClass
        Inherits Recordset
    End Class

    Public Class Fields
        Implements IEnumerable
        Private ReadOnly rs As Recordset

        Friend Sub New(owner As Recordset)
            rs = owner
        End Sub

        ' By name (any case) or by 0-based index.
        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return New Field(rs, rs.ColumnIndex(Index))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return rs.ColumnCount
            End Get
        End Property

        ' Builds the columns of an in-memory recordset before Open().
        Public Sub Append(Name As String, Type As DataTypeEnum, Optional DefinedSize As Integer = 0, Optional Attrib As FieldAttributeEnum = FieldAttributeEnum.adFldUnspecified, Optional FieldValue As Object = Nothing)
            ' DefinedSize, Attrib and FieldValue are ignored, so only the name and a .NET type
            ' chosen from Type shape the column. ADO, by contrast, uses them for the field's size,
            ' nullability and value.
            rs.AppendColumn(Name, Type)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(0, Count).Select(Function(i) New Field(rs, i)).GetEnumerator()
        End Function
    End Class

    Public Class Field
        Private ReadOnly rs As Recordset
        Private ReadOnly i As Integer

        Friend Sub New(owner As Recordset, index As Integer)
            rs = owner
            i = index
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return rs.ColumnName(i)
            End Get
        End Property

        ' DBNull.Value for NULL; setting it starts an edit on the current row (Update writes it).
        Public Property Value As Object
            Get
                Return rs.GetValue(i)
            End Get
            Set(v As Object)
                rs.SetValue(i, v)
            End Set
        End Property
    End Class

End Namespace
