Option Strict On

''' <summary>
''' Helpers for arrays that may be Nothing or empty.
''' </summary>
Public Module HexideArrays
    'Este modulo esta destinado con funciones utiles para manipular arrays

    Function isArraySafe(ByRef Arr As System.Array) As Boolean
        'devuelve si el array es seguro para utilizarse sin error.
        '(fue inicializado y poblado)

        If Arr Is Nothing Then Return False
        ' An empty array counts as unusable, the same as Nothing.
        If Arr.Length < 1 Then Return False
        Return True
    End Function

    Sub addToArray(Of T)(ByRef Arr() As T, ByRef Item As T)
        'agrega un T al final de un Array
        If Arr Is Nothing Then
            ' A Nothing array becomes a one-element array holding only the new item.
            ReDim Arr(0)
        Else
            ' The new upper bound equals the old length, so the array grows by one, e.g.
            ' length 3 becomes bounds 0 to 3.
            ReDim Preserve Arr(Arr.Length)
        End If

        ' The item goes in the last slot, the one just added.
        Arr(Arr.Length - 1) = Item
    End Sub

End Module
