''' <summary>
''' Loads the address, city and identification of one customer account from the cliente table
''' through an ADODB recordset on the shared connection dbs. The constructor only stores the
''' account, so datos_cliente must run before Registro_Cliente returns anything but unset (Nothing)
''' fields. The property returns a copy of the structure, because a Structure is a value type.
''' </summary>
Public Class cliente_datos
    Dim cuenta_mst As String = ""
    Structure registro_cli
        Dim direccion As String
        Dim ciudad As String
        Dim identificacion As String
    End Structure
    Dim registro_dat As registro_cli
    Sub New(ByVal cuenta As String)
        cuenta_mst = cuenta
    End Sub
    Public Sub datos_cliente()
        leerdatos_cli(cuenta_mst)
    End Sub
    Public ReadOnly Property Registro_Cliente() As registro_cli
        Get
            Return registro_dat
        End Get
    End Property
    Public Sub leerdatos_cli(ByVal cuenta As String)
        Dim rs As New ADODB.Recordset
        ' Single quotes in the account are doubled so the value stays inside the SQL literal; for
        ' example O'Hara is sent as O''Hara.
        rs.Open("select cuenta,direccion,num_id,ciudad from cliente where cuenta = '" & Replace(cuenta, "'", "''") & "'", dbs, 2, 1)
        ' When no row matches, the structure keeps whatever an earlier lookup stored.
        If Not rs.EOF Then
            ' A database Null and an empty string both end up as "", so a matched row never leaves
            ' a field as Nothing.
            If Not IsDBNull(rs.Fields("direccion").Value) Then
                If Not rs.Fields("direccion").Value.ToString = "" Then
                    registro_dat.direccion = rs.Fields("direccion").Value.ToString
                Else
                    registro_dat.direccion = ""
                End If
            Else
                registro_dat.direccion = ""
            End If
            If Not IsDBNull(rs.Fields("ciudad").Value) Then
                If Not rs.Fields("ciudad").Value.ToString = "" Then
                    registro_dat.ciudad = rs.Fields("ciudad").Value.ToString
                Else
                    registro_dat.ciudad = ""
                End If
            Else
                registro_dat.ciudad = ""
            End If
            If Not IsDBNull(rs.Fields("num_id").Value) Then
                If Not rs.Fields("num_id").Value.ToString = "" Then
                    registro_dat.identificacion = rs.Fields("num_id").Value.ToString
                Else
                    registro_dat.identificacion = ""
                End If
            Else
                registro_dat.identificacion = ""
            End If
        End If
        ' The recordset is closed whether or not a row was found.
        rs.Close()
        rs = Nothing
    End Sub
End Class
