''' <summary>
''' DataSet handed to Frm_reportes by the report forms. carga_logo fills logo_tellatra; each report
''' fills its own table by name (rpt_historia, rpt_bitacora, rpt_equip, rpt_ctr_vig, rpt_vig_repo,
''' novedades, and mantenimientos with zonas_mant, log_opr_mant and report_mant_hst). Every column
''' holds text except the logo bytes.
''' </summary>
Partial Public Class reportviewer
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "reportviewer"
        tabla("rpt_historia", "fecha", "hora", "fecha_d", "hora_d", "nombre", "particion", "tipo", "codigo", _
              "descripcion", "comentario", "num_part", "cuenta_mst", "prioridad", "fecha_organizacion", _
              "hora_organizacion", "fecha_recepcion", "hora_recepcion", "fecha_despacho", "hora_despacho", _
              "hora_apertura1", "hora_apertura2", "hora_cierre1", "hora_cierre2", "centro_costos", "opr", "id", _
              "linea", "grupo", "receptor", "clacificar")
        tabla("rpt_bitacora", "fecha", "hora", "nombre", "cuenta_mst", "num_part", "tipo", "descripcion", _
              "codigo", "comentario", "opr")
        tabla("rpt_equip", "cuenta_mst", "nom_cuenta", "equipo", "nombre", "marca", "serie", "modelo", "version", _
              "direccion_ip", "direccion_mac", "fecha_install", "usuario", "password", "cod_activo", "mask", _
              "gateway", "dns", "detalles", "ubicacion", "estado")
        tabla("rpt_ctr_vig", "cliente", "cuenta_mst", "vigilante", "fecha", "empresa", "turno", "puestos", "evento", _
              "latitud", "longitud", "id_disp")
        tabla("rpt_vig_repo", "cliente", "cuenta_mst", "fecha", "empresa", "latitud", "longitud", "puesto", "id_disp")
        tabla("novedades", "cliente", "fecha", "hora", "empresa", "vigilante", "comentario", "id_disp")
        tabla("mantenimientos", "nombre", "cuenta", "tecnico", "fecha_ini", "fecha_fin", "evt_linea_r", "evt_linea_v", _
              "evt_red_r", "evt_red_v", "falla_bat_r", "falla_bat_v", "falla_ac_v", "falla_ac_r", "dls_linea_r", _
              "dls_linea_v", "dls_red_r", "dls_red_v", "dialer_r", "dialer_v", "falla_sirena_r", "falla_sirena_v", _
              "observaciones", "culminado", "id_cli")
        tabla("zonas_mant", "zona", "cuenta_mst", "num_part", "descripcion", "correccion", "prueba_r", "prueba_v", "id_cli")
        tabla("log_opr_mant", "operador", "cuenta_mst", "fecha", "hora", "id_cli")
        tabla("report_mant_hst", "cuenta_mst", "fecha", "hora", "nom_cuenta", "num_part", "particion", "tipo", "codigo", _
              "descripcion", "comentario", "opr", "linea", "receptor")
        Me.Tables.Add("logo_tellatra").Columns.Add("logo", GetType(Byte()))
    End Sub

    ''' <summary>
    ''' Adds a table of text columns.
    ''' </summary>
    Private Sub tabla(ByVal nombre As String, ByVal ParamArray columnas() As String)
        Dim dt As Global.System.Data.DataTable = Me.Tables.Add(nombre)
        For Each columna As String In columnas
            dt.Columns.Add(columna, GetType(String))
        Next
    End Sub
End Class
