' Shows one bound Crystal report at a time in CrystalReportViewer1, replacing the viewer's
' previous source on each load. Most loaders build the English layout when the shared idioma value
' equals "English" and the Spanish layout otherwise. Each loader then binds the caller's DataSet
' with SetDataSource, assigns the document to the viewer's ReportSource and, in most branches,
' calls Refresh. A few loaders use a bare ReportDocument for both languages. Only cargar_reporte
' and the FormClosed handler pass the outgoing document to liberar_reporte, which closes and
' disposes it; pressing Escape closes the form and so reaches that release. Load errors appear in
' a message box, while errors raised during closing are cleared without a message.
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Form that shows one Crystal report at a time in CrystalReportViewer1. Each cargar_ method picks
''' the English or Spanish report class from idioma, binds the given DataSet and makes that report
''' the viewer's source, replacing whatever was shown before. Every loader shows a failed load in a
''' message.
''' </summary>
Public Class Frm_reportes
    ''' <summary>
    ''' Starts at 0; the FormClosed handler compares it with 1 to decide whether to drop rep_hist.
    ''' </summary>
    Dim reporte_tipo As Integer = 0
    ''' <summary>
    ''' A viewer reference kept apart from CrystalReportViewer1; the only assignment in this class
    ''' sets it to Nothing on close, when reporte_tipo is 1.
    ''' </summary>
    Dim rep_hist As CrystalDecisions.Windows.Forms.CrystalReportViewer
    ''' <summary>
    ''' Loads the Historicos or Historicos_eng report. dts must carry the tables and fields the
    ''' report was designed against. A DataSet that cannot be bound throws inside the Try and is
    ''' shown to the user below.
    ''' </summary>
    Sub cargar_reporte(ByVal dts As DataSet)
        ' Building and binding the report both happen inside the Try, so a DataSet that fails to
        ' bind ends in the message box rather than as an unhandled exception.
        Try
            Dim rpt As ReportDocument
            ' The outgoing source is captured before the viewer receives the new report, because
            ' after the assignment below the viewer no longer references it. Example: the viewer
            ' shows report A; after this call it shows B, and A has been closed and disposed.
            Dim anterior As Object = Me.CrystalReportViewer1.ReportSource
            ' Any idioma other than "English", including an empty or unset value, falls through to
            ' the Spanish Historicos layout.
            If idioma = "English" Then

                ' The object is held through the ReportDocument base type, so the same
                ' SetDataSource and viewer calls work for either subclass.
                rpt = New Historicos_eng

                ' Binding happens before the viewer gets the document, so the first render already
                ' has data. If this call throws, control jumps to Catch, and the previous report
                ' stays shown and is not released.
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                ' Refresh makes the viewer redraw with the newly bound document.
                Me.CrystalReportViewer1.Refresh()
                ' The old document is closed only after the new one is in place, so the viewer
                ' never points at a disposed report. If the viewer was empty, anterior is Nothing
                ' and liberar_reporte does nothing.
                liberar_reporte(anterior)
                ' Clearing the local drops only this variable. The viewer still holds the report,
                ' so it stays open until a later cargar_reporte or the close handler releases it.
                rpt = Nothing
            Else
                ' This branch is declared as the concrete class but follows the English branch
                ' step for step, including the release of the previous source.
                Dim rptb As New Historicos
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
                liberar_reporte(anterior)
                rptb = Nothing
            End If
        Catch ex As Exception
            ' Shows the error to the user and resets the VB Err object.
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Historicos_clicl pair. Unlike cargar_reporte, it neither captures nor releases the
    ''' previous viewer source.
    ''' </summary>
    Sub cargar_reporte_clicl(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then

                rpt = New Historicos_clicl_eng

                ' The bound data is in place before the viewer sees the document, so a binding
                ' failure leaves the current report on screen.
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
                ' Only the local reference is cleared; the viewer keeps the report it was given.
                rpt = Nothing
            Else
                Dim rptb As New Historicos_clicl
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Reporte_Bitacora pair. A failure is shown the same way as in the other
    ''' loaders.
    ''' </summary>
    Friend Sub cargar_bitacora(ByVal dts As DataSet)
        ' Any exception from construction, binding or display is reported by the Catch below; the
        ' viewer keeps whatever it showed before if the failure comes before the assignment.
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                ' Reporte_Bitacora_eng is stored in the base-type variable, just as the English
                ' branches of the other loaders do.
                rpt = New Reporte_Bitacora_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
                rpt = Nothing
            Else
                Dim rptb As New Reporte_Bitacora
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Reporte_Datos pair using the same bind, assign and refresh sequence. The previous
    ''' source is replaced without being passed to liberar_reporte.
    ''' </summary>
    Friend Sub cargar_datos_total(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                ' The English layout is chosen only when idioma equals "English"; every other
                ' value selects Reporte_Datos.
                rpt = New Reporte_Datos_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
                rpt = Nothing
            Else
                Dim rptb As New Reporte_Datos
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Reporte_Datos_horarios pair. The DataSet has to suit the chosen layout, since any
    ''' failure while binding lands in the Catch and shows only ex.Message.
    ''' </summary>
    Friend Sub cargar_datos_horarios(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New Reporte_Datos_horarios_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
                rpt = Nothing
            Else
                Dim rptb As New Reporte_Datos_horarios
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Reporte_Datos_sin_adicionales pair. Both branches refresh the viewer after
    ''' assigning the new source.
    ''' </summary>
    Friend Sub cargar_datos_sin_adicionales(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New Reporte_Datos_sin_adicionales_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
                rpt = Nothing
            Else
                Dim rptb As New Reporte_Datos_sin_adicionales
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the listado_cliente pair. Each branch declares its own rpt of the concrete type,
    ''' scoped to that branch, so no shared base-type variable is needed.
    ''' </summary>
    Friend Sub cargar_listado_cliente(ByVal dts As DataSet)
        Try
            If idioma = "English" Then
                Dim rpt As New listado_cliente_eng
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rpt As New listado_cliente
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the listado_correo pair. Both branches clear their local afterwards, which leaves the
    ''' document alive through the viewer's ReportSource.
    ''' </summary>
    Friend Sub cargar_listado_correo(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New listado_correo_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
                rpt = Nothing
            Else
                Dim rptb As New listado_correo
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
                rptb = Nothing
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the listado_sms_msj pair. Calling it replaces whatever report the viewer currently
    ''' shows.
    ''' </summary>
    Friend Sub cargar_listado_sms_msj(ByVal dts As DataSet)
        Try
            If idioma = "English" Then
                Dim rpt As New listado_sms_msj_eng
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rpt As New listado_sms_msj
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the listado_telegram pair, binding the DataSet before the viewer displays the report.
    ''' </summary>
    Friend Sub cargar_listado_telegram(ByVal dts As DataSet)
        Try
            If idioma = "English" Then
                Dim rpt As New listado_telegram_eng
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rpt As New listado_telegram
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the listado_panel pair. A second call with new data builds a fresh report object
    ''' rather than rebinding the displayed one.
    ''' </summary>
    Friend Sub cargar_listado_panel(ByVal dts As DataSet)
        Try
            If idioma = "English" Then
                Dim rpt As New listado_panel_eng
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rpt As New listado_panel
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the etiqueta_cliente pair. Only the English branch clears its local, which has no
    ''' effect on what the viewer shows.
    ''' </summary>
    Friend Sub cargar_etiqueta_cliente(ByVal dts As DataSet)
        Try
            If idioma = "English" Then
                Dim rpt As New etiqueta_cliente_eng
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
                rpt = Nothing
            Else
                Dim rpt As New etiqueta_cliente
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the reporte_averia pair. The local is not cleared here and simply goes out of scope at
    ''' End Sub, while the viewer keeps the report.
    ''' </summary>
    Friend Sub cargar_reporte_averia(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New reporte_averia_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New reporte_averia
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Reporte_Datos_usuarios pair with the usual sequence of idioma test, SetDataSource,
    ''' ReportSource assignment and Refresh.
    ''' </summary>
    Friend Sub cargar_datos_usuarios(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New Reporte_Datos_usuarios_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New Reporte_Datos_usuarios
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Reporte_Datos_usuarios_horarios pair. A failure is reported through ex.Message
    ''' only, with no report name shown.
    ''' </summary>
    Friend Sub cargar_datos_usuarios_horarios(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New Reporte_Datos_usuarios_horarios_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New Reporte_Datos_usuarios_horarios
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Reporte_Datos_usuarios_zonas pair. The previous viewer source is replaced and is
    ''' not closed in this method.
    ''' </summary>
    Friend Sub cargar_datos_usuarios_zonas(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New Reporte_Datos_usuarios_zonas_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New Reporte_Datos_usuarios_zonas
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Reporte_Datos_zonas pair. The language check reads idioma at call time, so
    ''' switching idioma affects only later loads.
    ''' </summary>
    Friend Sub cargar_datos_zonas(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New Reporte_Datos_zonas_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New Reporte_Datos_zonas
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Reporte_Datos_zonas_horarios pair, binding the data before the viewer sees the
    ''' report.
    ''' </summary>
    Friend Sub cargar_datos_zonas_horarios(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New Reporte_Datos_zonas_horarios_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New Reporte_Datos_zonas_horarios
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the reporte_usuarios pair. Choosing English gives the same steps as choosing Spanish;
    ''' only the report class differs.
    ''' </summary>
    Friend Sub cargar_usuarios(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New reporte_usuarios_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New reporte_usuarios
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the reporte_zonas pair. If binding fails, the Catch shows the message and the earlier
    ''' report remains on screen.
    ''' </summary>
    Friend Sub cargar_zonas(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New reporte_zonas_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New reporte_zonas
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the reporte_horario pair, with a new report instance created on every call.
    ''' </summary>
    Friend Sub cargar_horario(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New reporte_horario_eng

                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New reporte_horario
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the reporte_usuario_horario pair using the common bind, assign and refresh steps.
    ''' </summary>
    Friend Sub cargar_usuario_horario(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New reporte_usuario_horario_eng
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New reporte_usuario_horario
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Reporte_usuario_zonas pair. The viewer holds the only lasting reference to the new
    ''' document.
    ''' </summary>
    Friend Sub cargar_usuario_zonas(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New Reporte_usuario_zonas_eng
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New Reporte_usuario_zonas
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the reporte_zonas_horario pair. Its previous source is not released here; only
    ''' cargar_reporte and the close handler do that.
    ''' </summary>
    Friend Sub cargar_zonas_horario(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New reporte_zonas_horario_eng
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New reporte_zonas_horario
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Reporte_usuarios_zonas_horario pair, the last of the language-switched loaders.
    ''' </summary>
    Friend Sub cargar_usuarios_zonas_horarios(ByVal dts As DataSet)
        Try
            Dim rpt As ReportDocument
            If idioma = "English" Then
                rpt = New Reporte_usuarios_zonas_horario_eng
                rpt.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rpt
                Me.CrystalReportViewer1.Refresh()
            Else
                Dim rptb As New Reporte_usuarios_zonas_horario
                rptb.SetDataSource(dts)
                Me.CrystalReportViewer1.ReportSource = rptb
                Me.CrystalReportViewer1.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the maintenance visits (mantenimientos, zonas_mant, log_opr_mant, report_mant_hst). There is no layout of its own for this report, Spanish or English, so a plain
    ''' report document carries the DataSet; errors are shown as in the other loaders.
    ''' </summary>
    Friend Sub cargar_mantenimientos(ByVal dts As DataSet)
        Try
            Dim rpt As New ReportDocument
            ' SetDataSource is called on a document created directly from the base class, with no
            ' Load call before it.
            rpt.SetDataSource(dts)
            Me.CrystalReportViewer1.ReportSource = rpt
            ' Refresh redraws the viewer with this document, which replaces the earlier source
            ' without releasing it.
            Me.CrystalReportViewer1.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the equipment list (rpt_equip). There is no layout of its own for this report, Spanish or English, so a plain
    ''' report document carries the DataSet; errors are shown as in the other loaders.
    ''' </summary>
    Friend Sub cargar_reporte_equip(ByVal dts As DataSet)
        Try
            Dim rpt As New ReportDocument
            ' The same base-class document pattern as cargar_mantenimientos, so a binding failure
            ' lands in the Catch below.
            rpt.SetDataSource(dts)
            Me.CrystalReportViewer1.ReportSource = rpt
            Me.CrystalReportViewer1.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the guard check-ins (rpt_ctr_vig). There is no layout of its own for this report, Spanish or English, so a plain
    ''' report document carries the DataSet; errors are shown as in the other loaders.
    ''' </summary>
    Friend Sub cargar_reporte_vig_crt(ByVal dts As DataSet)
        Try
            Dim rpt As New ReportDocument
            ' The viewer receives the document only after binding succeeds; otherwise the prior
            ' report stays shown.
            rpt.SetDataSource(dts)
            Me.CrystalReportViewer1.ReportSource = rpt
            Me.CrystalReportViewer1.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the guards' periodic reports (rpt_vig_repo). There is no layout of its own for this report, Spanish or English, so a plain
    ''' report document carries the DataSet; errors are shown as in the other loaders.
    ''' </summary>
    Friend Sub cargar_reporte_vig_repo(ByVal dts As DataSet)
        Try
            Dim rpt As New ReportDocument
            ' The bare document is created fresh on every call; nothing is cached between loads.
            rpt.SetDataSource(dts)
            Me.CrystalReportViewer1.ReportSource = rpt
            Me.CrystalReportViewer1.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the guards' incidents (novedades). There is no layout of its own for this report, Spanish or English, so a plain
    ''' report document carries the DataSet; errors are shown as in the other loaders.
    ''' </summary>
    Friend Sub cargar_reporte_vig_novedades(ByVal dts As DataSet)
        Try
            Dim rpt As New ReportDocument
            ' This loader ignores idioma entirely, so the output is the same for either language.
            rpt.SetDataSource(dts)
            Me.CrystalReportViewer1.ReportSource = rpt
            Me.CrystalReportViewer1.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Runs once the form has closed, whether through Escape, the close box or code. It releases
    ''' the report left in the viewer so that the report's resources do not outlive the form.
    ''' </summary>
    Private Sub Frm_web_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' rep_hist is dropped only when reporte_tipo is 1; at its initial value of 0 the field
            ' is left as it is.
            If reporte_tipo = 1 Then
                rep_hist = Nothing
            End If
            ' The current source is read first, because the next line detaches it and afterwards
            ' it would no longer be reachable through the viewer.
            Dim actual As Object = Me.CrystalReportViewer1.ReportSource
            ' Detaching before release means the viewer never holds a closed, disposed document
            ' while it tears down.
            Me.CrystalReportViewer1.ReportSource = Nothing
            liberar_reporte(actual)
        Catch ex As Exception
            ' Errors during closing are cleared without a message, so shutting the form never
            ' shows an error box.
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form, which raises FormClosed and releases the displayed report. A
    ''' form-level KeyDown sees keys pressed inside child controls only when KeyPreview is enabled.
    ''' </summary>
    Private Sub Frm_reporte_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes and disposes a document that the viewer no longer shows; cargar_reporte and the
    ''' FormClosed handler are its only callers. TryCast gives Nothing for a Nothing source or one
    ''' that is not a ReportDocument, such as a file path, so those cases are skipped without error.
    ''' </summary>
    Private Sub liberar_reporte(ByVal anterior As Object)
        Dim doc As ReportDocument = TryCast(anterior, ReportDocument)
        If doc IsNot Nothing Then
            ' Close runs before Dispose, and the caller must not use the document after this
            ' method returns.
            doc.Close()
            doc.Dispose()
        End If
    End Sub

End Class
