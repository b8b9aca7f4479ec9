Public Class cliente_datos
    ''' <summary>
    ''' Account number set once by the constructor; datos_cliente always reads with this value.
    ''' </summary>
    Dim cuenta_mst As String = ""
    Dim registro_dat As registro_cli
    Public Sub New(ByVal cuenta As String)
        cuenta_mst = cuenta
    End Sub
    Public Sub datos_cliente()
        Call leerdatos_cli(cuenta_mst)
    End Sub
    Public Structure registro_cli
        Dim direccion As String
        Dim ciudad As String
        Dim identificacion As String
    End Structure
    ''' <summary>
    ''' Returns a copy of the structure, since it is a value type; its fields stay Nothing until a
    ''' lookup finds a row.
    ''' </summary>
    Public ReadOnly Property Registro_Cliente As registro_cli
        Get
            Return registro_dat
        End Get
    End Property
    Public Sub leerdatos_cli(ByVal cuenta As String)
        Dim rs As New ADODB.Recordset

        ' Doubling each single quote keeps the account inside the SQL literal, so O'Neil is sent
        ' as O''Neil.
        rs.Open("select cuenta,direccion,num_id," & _
                "ciudad from cliente where cuenta = '" & Replace(cuenta, "'", "''") & "'", dbs, 2, 1)
        ' Only the first matching row is read; if none matches, registro_dat keeps whatever values
        ' it held before.
        If rs.EOF = False Then
            ' A DBNull and an empty value both store "", so callers never see DBNull.
            If IsDBNull(rs.Fields("direccion").Value) = False Then
                If rs.Fields("direccion").Value.ToString <> "" Then
                    registro_dat.direccion = rs.Fields("direccion").Value.ToString
                Else
                    registro_dat.direccion = ""
                End If
            Else
                registro_dat.direccion = ""
            End If
            If IsDBNull(rs.Fields("ciudad").Value) = False Then
                If rs.Fields("ciudad").Value.ToString <> "" Then
                    registro_dat.ciudad = rs.Fields("ciudad").Value.ToString
                Else
                    registro_dat.ciudad = ""
                End If
            Else
                registro_dat.ciudad = ""
            End If
            ' The num_id column fills the identificacion field.
            If IsDBNull(rs.Fields("num_id").Value) = False Then
                If rs.Fields("num_id").Value.ToString <> "" Then
                    registro_dat.identificacion = rs.Fields("num_id").Value.ToString
                Else
                    registro_dat.identificacion = ""
                End If
            Else
                registro_dat.identificacion = ""
            End If
        End If
        ' The recordset is closed and released whether or not a row was found.
        rs.Close()
        rs = Nothing
    End Sub
End Class
