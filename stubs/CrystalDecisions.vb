' Stand-in for the Crystal Reports runtime (report documents and their viewer), a renderer that can't be
' had here. A report keeps the DataSet it is given; the viewer shows each table of it that has rows in a
' grid, one tab per table, instead of a laid-out report, with a picture-only table (the logo) on top.
Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Private _datos As DataSet

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            _datos = dataSet
        End Sub

        Public ReadOnly Property DataSet As DataSet
            Get
                Return _datos
            End Get
        End Property

        ' Closing or disposing a report lets go of its data.
        Public Sub Close()
            _datos = Nothing
        End Sub

        Public Sub Dispose()
            Close()
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly _pestanas As New TabControl
        Private ReadOnly _logo As New PictureBox With {.Dock = DockStyle.Top, .Height = 0, .SizeMode = PictureBoxSizeMode.Zoom}
        Private _reporte As Object

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""

        Public Sub New()
            _pestanas.Dock = DockStyle.Fill
            Controls.Add(_pestanas)
            Controls.Add(_logo)
        End Sub

        Public Property ReportSource As Object
            Get
                Return _reporte
            End Get
            Set(ByVal value As Object)
                _reporte = value
                _pestanas.TabPages.Clear()
                _logo.Image = Nothing
                _logo.Height = 0
                Dim doc As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                If doc Is Nothing OrElse doc.DataSet Is Nothing Then Return
                For Each tabla As DataTable In doc.DataSet.Tables
                    If tabla.Rows.Count = 0 Then Continue For
                    ' A table of pictures only (the report logo) goes above the data, as a report header.
                    If tabla.Columns.Cast(Of DataColumn)().All(Function(c) c.DataType Is GetType(Byte())) Then
                        Dim bytes As Byte() = TryCast(tabla.Rows(0)(0), Byte())
                        If bytes IsNot Nothing AndAlso _logo.Image Is Nothing Then
                            Try
                                _logo.Image = Image.FromStream(New IO.MemoryStream(bytes))
                                _logo.Height = Math.Min(_logo.Image.Height, 100)
                            Catch ex As ArgumentException
                            End Try
                        End If
                        Continue For
                    End If
                    Dim grilla As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = tabla}
                    AddHandler grilla.DataError, Sub(s, e) e.ThrowException = False
                    Dim pagina As New TabPage(tabla.TableName)
                    pagina.Controls.Add(grilla)
                    _pestanas.TabPages.Add(pagina)
                Next
            End Set
        End Property
    End Class

End Namespace

' Imported by some files of the program but nothing of them is used; a type makes the names resolve.
Namespace CrystalDecisions.Shared
    Friend Module Espacio
    End Module
End Namespace

Namespace CrystalDecisions.ReportSource
    Friend Module Espacio
    End Module
End Namespace
