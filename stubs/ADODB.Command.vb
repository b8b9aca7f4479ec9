' Stands in for the ADODB COM library (ADO 2.x), handing on to MySqlConnector and Mono.Data.Sqlite.
' A Command binds its Parameters in order to the ? markers of CommandText.
Namespace ADODB

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public Property CommandType As CommandTypeEnum = CommandTypeEnum.adCmdUnknown
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = DataTypeEnum.adEmpty, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Type = Type, .Direction = Direction, .Size = Size, .Value = Value}
        End Function

        ' Runs the command; returns a read-only Recordset for a query (closed when it gives no rows). Parameters, when
        ' given as an array, replaces the values of the appended parameters.
        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional ByRef Parameters As Object = Nothing, Optional Options As Integer = -1) As Recordset
            Dim rs As New Recordset
            Dim values As Object() = TryCast(Parameters, Object())
            If values IsNot Nothing Then
                rs.OpenQuery(ActiveConnection, CommandText, Me.Parameters.Values(values), Nothing, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
            Else
                rs.OpenQuery(ActiveConnection, CommandText, Nothing, Me, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
            End If
            RecordsAffected = rs.Affected
            Return rs
        End Function
    End Class

    Public Class Parameters
        Implements IEnumerable
        Private ReadOnly list As New List(Of Parameter)

        Public Sub Append(Obj As Object)
            list.Add(DirectCast(Obj, Parameter))
        End Sub

        ' By 0-based index or by name.
        Default Public ReadOnly Property Item(Index As Object) As Parameter
            Get
                If TypeOf Index Is String Then Return list.First(Function(p) String.Equals(p.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return list(CInt(Index))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.GetEnumerator()
        End Function

        Friend Function Values(Optional given As Object() = Nothing) As List(Of Object)
            Return list.Select(Function(p, i) If(given IsNot Nothing AndAlso i < given.Length, p.ToDb(given(i)), p.ToDb(p.Value))).ToList()
        End Function
    End Class

    Public Class Parameter
        Public Property Name As String = ""
        Public Property Type As DataTypeEnum
        Public Property Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput
        Public Property Size As Integer
        Public Property Value As Object

        ' The value is converted to the parameter's declared type, as ADO does (text types get the locale's text form).
        Friend Function ToDb(v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            Select Case Type
                Case DataTypeEnum.adChar, DataTypeEnum.adWChar, DataTypeEnum.adVarChar, DataTypeEnum.adVarWChar, DataTypeEnum.adLongVarChar, DataTypeEnum.adLongVarWChar
                    Return CStr(v)
                Case DataTypeEnum.adInteger : Return CInt(v)
                Case DataTypeEnum.adSmallInt : Return CShort(v)
                Case DataTypeEnum.adBigInt : Return CLng(v)
                Case DataTypeEnum.adSingle : Return CSng(v)
                Case DataTypeEnum.adDouble : Return CDbl(v)
                Case DataTypeEnum.adCurrency, DataTypeEnum.adDecimal, DataTypeEnum.adNumeric : Return CDec(v)
                Case DataTypeEnum.adBoolean : Return CBool(v)
                Case DataTypeEnum.adDate, DataTypeEnum.adDBDate, DataTypeEnum.adDBTimeStamp : Return CDate(v)
            End Select
            Return v
        End Function
    End Class

End Namespace
