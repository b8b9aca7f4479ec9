Imports System.Reflection

''' <summary>
''' Answers the modal windows that the program opens while a test drives it: it keeps the text of each
''' MsgBox and closes it, types the next answer into an InputBox, and hands any other modal form to
''' AlAbrir (or closes it). It runs on a timer of the test's own thread, which the modal loop pumps.
''' </summary>
Friend Class Dialogos
    Implements IDisposable

    Public ReadOnly Mensajes As New List(Of String)
    Public ReadOnly Respuestas As New Queue(Of String)
    Public AlAbrir As Action(Of Form)
    Private ReadOnly vistos As New HashSet(Of Form)
    Private WithEvents reloj As New Timer With {.Interval = 50}

    Public Sub New()
        reloj.Start()
    End Sub

    Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
        vistos.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse vistos.Contains(f) Then Continue For
            vistos.Add(f)
            AddHandler f.VisibleChanged, Sub(o, a) If Not f.Visible Then vistos.Remove(f)
            Dim texto = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If texto IsNot Nothing Then
                Mensajes.Add(CStr(texto.GetValue(f)))
                f.DialogResult = DialogResult.OK
            ElseIf f.GetType() Is GetType(Form) AndAlso Todos(f).OfType(Of TextBox)().Any() Then
                ' Mono's InputBox: a plain form with a text box; its OK button hands the text back.
                Todos(f).OfType(Of TextBox)().First().Text = If(Respuestas.Count > 0, Respuestas.Dequeue(), "")
                Todos(f).OfType(Of Button)().First().PerformClick()
            ElseIf AlAbrir IsNot Nothing Then
                AlAbrir(f)
            Else
                f.Close()
            End If
        Next
    End Sub

    Friend Shared Function Todos(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(h) {h}.Concat(Todos(h)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Stop()
        reloj.Dispose()
    End Sub
End Class

''' <summary>
''' Answers Yes to each MsgBox (Dialogos answers OK, which a Yes/No question takes as No), keeping its
''' text; other modal windows are left to the test.
''' </summary>
Friend Class DialogosSi
    Implements IDisposable
    Public ReadOnly Mensajes As New List(Of String)
    Private ReadOnly vistos As New HashSet(Of Form)
    Private WithEvents reloj As New Timer With {.Interval = 50}

    Public Sub New()
        reloj.Start()
    End Sub

    Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Dim texto = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If f.Modal AndAlso texto IsNot Nothing AndAlso vistos.Add(f) Then
                Mensajes.Add(CStr(texto.GetValue(f)))
                f.DialogResult = DialogResult.Yes
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Stop()
        reloj.Dispose()
    End Sub
End Class
