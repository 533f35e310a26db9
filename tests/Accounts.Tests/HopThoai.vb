Imports System.Reflection

''' <summary>
''' Answers the program's message boxes during a test as a user would, with the given button, and
''' keeps their texts. The timer ticks inside the message box's own modal loop.
''' </summary>
Public Class HopThoai
    Implements IDisposable

    Public ReadOnly ThongBao As New List(Of String)
    Private ReadOnly traLoi As DialogResult
    Private WithEvents dongHo As New Timer With {.Interval = 100}

    Public Sub New(Optional ByVal traLoi As DialogResult = DialogResult.OK)
        Me.traLoi = traLoi
        dongHo.Start()
    End Sub

    Private Sub dongHo_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles dongHo.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text Is Nothing Then Continue For
            ThongBao.Add(CStr(text.GetValue(f)))
            Dim buttons As Button() = f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
            Dim nut As Button = buttons.FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = traLoi.ToString())
            If nut Is Nothing Then nut = buttons.First(Function(b) b IsNot Nothing)
            nut.PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dongHo.Dispose()
    End Sub
End Class
