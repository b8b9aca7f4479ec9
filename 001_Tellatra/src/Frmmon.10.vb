Imports System.Threading
Imports ADODB
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO.Ports
Imports System.Timers
Imports System.Runtime.InteropServices
Imports System.Media
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "///////////////////////evento de carga"
#End Region
#Region "///////////////hilo que muestra la fecha /////////////////////////////////////////"

    'hilos para agregar y eliminar elementos del listview

#End Region

    ''' <summary>
    ''' Every designer control is Nothing until InitializeComponent returns, so any setup that
    ''' touches controls must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block still runs the base Dispose if disposing the components throws, so the
        ' form's own handle is released.
        Try
            ' The components container is only disposed when disposing is True. On the finalizer
            ' path, managed objects may already be collected, and the container is skipped when it
            ' was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
