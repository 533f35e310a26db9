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

''' <summary>Does what a user does in the first window la picks that opens while it lives (a modal dialog).</summary>
Public Class KhiMo
    Implements IDisposable
    Private ReadOnly la As Func(Of Form, Boolean)
    Private ReadOnly viec As Action(Of Form)
    Private WithEvents dongHo As New Timer With {.Interval = 150}

    Public Sub New(ByVal la As Func(Of Form, Boolean), ByVal viec As Action(Of Form))
        Me.la = la
        Me.viec = viec
        dongHo.Start()
    End Sub

    Private Sub dongHo_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles dongHo.Tick
        Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(la)
        If f Is Nothing Then Return
        dongHo.Stop()
        viec(f)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dongHo.Dispose()
    End Sub
End Class
