''' <summary>
''' The EAN-13 label of FRM_MAVACH, FRM_MAVACH2 and frmBarcode: the drawing of Ean13_plus, with
''' the print kind kieuIn (0 also draws the label's frame, as on the screen preview).
''' </summary>
Public Class Ean13
    Inherits Ean13_plus

    Public Overloads Sub DrawEan13Barcode(ByVal g As Graphics, ByVal pt As Point, ByVal Giasp As String, ByVal sp As String, ByVal tenDN As String, ByVal kieuIn As Integer)
        DrawEan13Barcode(g, pt, Giasp, sp, tenDN, kieuIn, 0, 0, 0)
    End Sub

    Public Overloads Sub DrawEan13Barcode(ByVal g As Graphics, ByVal pt As Point, ByVal Giasp As String, ByVal sp As String, ByVal tenDN As String, ByVal kieuIn As Integer, ByVal letrai As Integer, ByVal letren As Integer, ByVal giua2tem As Integer)
        MyBase.DrawEan13Barcode(g, pt, Giasp, sp, tenDN, letrai, letren, giua2tem)
        If kieuIn = 0 Then DrawLine(g, New Point(pt.X + letrai + giua2tem, pt.Y + letren))
    End Sub

    ''' <summary>
    ''' Draws the frame of one label (Width x Height millimetres, scaled) at pt.
    ''' </summary>
    Public Sub DrawLine(ByVal g As Graphics, ByVal pt As Point)
        Dim state As Drawing2D.GraphicsState = g.Save()
        g.PageUnit = GraphicsUnit.Millimeter
        g.PageScale = 1
        Using pen As New Pen(Color.Gray, 0.1F)
            g.DrawRectangle(pen, pt.X, pt.Y, Me.Width * Me.Scale, Me.Height * Me.Scale)
        End Using
        g.Restore(state)
    End Sub
End Class
