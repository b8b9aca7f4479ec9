Public Module HexideStrings

    ''' <summary>
    ''' Convertir un Array de Bytes en String
    ''' </summary>
    ''' <param name="Bytes">Array de Bytes</param>
    ''' <returns>Cadena</returns>
    Public Function getRealStringFromBytes(ByRef Bytes() As Byte) As String
        If Bytes Is Nothing Then
            Return Nothing
        ElseIf Bytes.Length = 0 Then
            ' Empty gives Nothing, not an empty string.
            Return Nothing
        Else
            Dim sRes(Bytes.Length - 1) As Char
            For i As Integer = 0 To Bytes.Length - 1
                ' Chr maps each byte through the ANSI code page, one character per byte.
                sRes(i) = Chr(Bytes(i))
            Next
            Return New String(sRes)
        End If
    End Function

    ''' <summary>
    ''' Convertir un String en Array de Bytes
    ''' </summary>
    ''' <param name="Input">Cadena</param>
    ''' <returns>Array de Bytes</returns>
    Public Function getBytesFromRealString(ByRef Input As String) As Byte()
        If Input.Length = 0 Then
            Return Nothing
        Else
            Dim bRes(Input.Length - 1) As Byte
            Dim chars() As Char = Input.ToCharArray
            For i As Integer = 0 To chars.Length - 1
                ' Asc also uses the ANSI code page; a code above 255 makes CByte throw
                ' OverflowException.
                bRes(i) = CByte(Asc(chars(i)))
            Next
            Return bRes
        End If
    End Function

End Module
