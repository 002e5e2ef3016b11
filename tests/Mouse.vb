Imports System.Reflection

''' <summary>
''' Drives a chart's drawing control with the left mouse button as a user does, at points given
''' in page units.
''' </summary>
Public Module Mouse

    Private Function Invoke(ByVal draw As Control, ByVal name As String, ByVal arg As Object) As Object
        Return draw.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(draw, {arg})
    End Function

    Private Sub Send(ByVal draw As Control, ByVal name As String, ByVal page As Point)
        Dim p As Point = CType(Invoke(draw, "ToScreen", page), Point)
        Invoke(draw, name, New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0))
    End Sub

    Public Sub Drag(ByVal draw As Control, ByVal from As Point, ByVal [to] As Point)
        Send(draw, "OnMouseDown", from)
        Send(draw, "OnMouseMove", New Point((from.X + [to].X) \ 2, (from.Y + [to].Y) \ 2))
        Send(draw, "OnMouseMove", [to])
        Send(draw, "OnMouseUp", [to])
    End Sub

    Public Sub ClickAt(ByVal draw As Control, ByVal page As Point)
        Send(draw, "OnMouseDown", page)
        Send(draw, "OnMouseUp", page)
    End Sub

End Module
