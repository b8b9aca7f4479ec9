' Declares the designer-managed half of the Frmmon window. It holds the control references,
' declared WithEvents so that Handles clauses in this class can attach to their events, along with
' form-level counters, a flag and thread references. Building the form runs InitializeComponent,
' and Dispose releases the components container before handing cleanup to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each of these control fields holds Nothing until something assigns it.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents BastonesGPRSEBSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents AuditoriaDeMantenimientoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControlVigilanciaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents PollingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DispositivosGPSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistroEquiposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These initializers run for each new instance before InitializeComponent. ver_estaciones
    ''' starts at 1, the other integer counters start at 0, NotClose defaults to False, and each
    ''' form gets its own lenguaje object.
    ''' </summary>
    Dim bloq_lv As Integer = 0
    Dim ver_estaciones As Integer = 1
    Dim lengua As New lenguaje
    Dim NotClose As Boolean
    ''' <summary>
    ''' frm_rec is Public and omitir_n is Friend, so code outside this class can read or set them.
    ''' The Dim fields are private.
    ''' </summary>
    Public frm_rec As Integer
    ''' <summary>
    ''' Each thread reference is only declared here, so it stays Nothing until a Thread object is
    ''' assigned to it.
    ''' </summary>
    Dim fecha_hora_thread As System.Threading.Thread
    Dim thread_agrega_lv As System.Threading.Thread
    Dim thread_elimina_lv As System.Threading.Thread
    Dim thread_sms_msj As System.Threading.Thread
    Dim filtrar_n As Integer = 0
    Friend omitir_n As Integer = 0
    Dim thread_pop_up As Threading.Thread

    ''' <summary>
    ''' The constructor does nothing except InitializeComponent, so any setup that touches controls
    ''' has to follow that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is released only on an explicit Dispose, when disposing is
            ' True. The Nothing check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this call sits in Finally, the base Form cleanup runs even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
