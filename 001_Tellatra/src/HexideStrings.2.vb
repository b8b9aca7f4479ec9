''' <summary>
''' Converts between byte arrays and strings at one character per byte, so lengths match, and both
''' directions return Nothing for empty input.
''' </summary>
Public Module HexideStrings
    Public Function getRealStringFromBytes(ByRef Bytes As Byte()) As String
        If Bytes Is Nothing Then Return Nothing
        If Bytes.Length = 0 Then Return Nothing
        Dim r(Bytes.Length - 1) As Char
        For i As Integer = 0 To Bytes.Length - 1
            r(i) = Chr(Bytes(i))
        Next
        Return New String(r)
    End Function
    Public Function getBytesFromRealString(ByRef Input As String) As Byte()
        If Input.Length = 0 Then Return Nothing
        Dim r(Input.Length - 1) As Byte
        Dim chars As Char() = Input.ToCharArray
        For i As Integer = 0 To chars.Length - 1
            ' Asc gives the character's ANSI code, and CByte throws if that code is outside 0 to
            ' 255.
            r(i) = CByte(Asc(chars(i)))
        Next
        Return r
    End Function
End Module
