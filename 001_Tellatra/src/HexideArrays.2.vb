''' <summary>
''' Array helpers: one reports whether an array exists and holds at least one element; the other
''' appends an item by reference, creating a one-slot array when Nothing and otherwise growing it by
''' one.
''' </summary>
Public Module HexideArrays
    Public Function isArraySafe(ByRef Arr As Array) As Boolean
        If (Arr Is Nothing) Then
            isArraySafe = False
            Exit Function
        End If
        If Arr.Length < 1 Then
            isArraySafe = False
            Exit Function
        End If
        isArraySafe = True
    End Function
    Public Sub addToArray(Of T)(ByRef Arr() As T, ByRef Item As T)
        If (Arr Is Nothing) Then
            ReDim Arr(0)
        Else
            ReDim Preserve Arr(Arr.Length)
        End If
        Arr(Arr.Length - 1) = Item
    End Sub
End Module
