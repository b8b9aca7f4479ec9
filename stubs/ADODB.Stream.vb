' Stands in for the ADODB COM library (ADO 2.x), handing on to MySqlConnector and Mono.Data.Sqlite.
' The binary Stream is held in memory and written out by SaveToFile.
Namespace ADODB

    Public Class Stream
        Private ms As IO.MemoryStream

        Public Property [Type] As StreamTypeEnum = StreamTypeEnum.adTypeText

        Public ReadOnly Property State As Integer
            Get
                Return If(ms Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Public Sub Open(Optional Source As Object = Nothing, Optional Mode As Integer = 0, Optional Options As Integer = -1, Optional UserName As String = "", Optional Password As String = "")
            If ms IsNot Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            ms = New IO.MemoryStream
        End Sub

        ' Writes the bytes at the current position (the end, or the start after SaveToFile).
        Public Sub Write(Buffer As Object)
            If ms Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Dim b() As Byte = DirectCast(Buffer, Byte())
            ms.Write(b, 0, b.Length)
        End Sub

        ' Saves the whole stream; the position goes back to the start, as in ADO.
        Public Sub SaveToFile(FileName As String, Optional Options As SaveOptionsEnum = SaveOptionsEnum.adSaveCreateNotExist)
            If ms Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Dim path As String = Connection.LocalPath(FileName)
            If Options <> SaveOptionsEnum.adSaveCreateOverWrite AndAlso IO.File.Exists(path) Then Throw New IO.IOException("Write to file failed.")
            IO.File.WriteAllBytes(path, ms.ToArray())
            ms.Position = 0
        End Sub

        Public Sub Close()
            If ms Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            ms.Dispose()
            ms = Nothing
        End Sub
    End Class

End Namespace
