Imports System.Drawing.Drawing2D

''' <summary>
''' Fills rectangles with rounded corners.
''' </summary>
Public Module RoundedRectangle

    ''' <summary>
    ''' The path is disposed as soon as it has been filled.
    ''' </summary>
    Public Sub FillRoundedRectangle(ByVal graphics As Graphics, ByVal brush As Brush, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal radius As Integer)
        Using path As GraphicsPath = GetPath(New Rectangle(x, y, width, height), radius)
            graphics.FillPath(brush, path)
        End Using
    End Sub

    Private Function GetPath(ByVal rc As Rectangle, ByVal r As Integer) As GraphicsPath
        Dim x As Integer = rc.X
        Dim y As Integer = rc.Y
        Dim w As Integer = rc.Width
        Dim h As Integer = rc.Height

        ' The radius is doubled into the side of each corner's arc square and then cut to the
        ' height and width. A radius of 30 on a 200 by 40 rectangle gives 60, which is cut to 40,
        ' so both ends become half circles.
        r <<= 1
        Dim gp As New GraphicsPath()
        If (r > 0) Then
            If (r > h) Then r = h
            If (r > w) Then r = w

            ' Corners go clockwise from the top left, and CloseFigure draws the straight edges
            ' between them.
            gp.AddArc(x, y, r, r, 180, 90)
            gp.AddArc(x + w - r, y, r, r, 270, 90)
            gp.AddArc(x + w - r, y + h - r, r, r, 0, 90)
            gp.AddArc(x, y + h - r, r, r, 90, 90)
            gp.CloseFigure()
        Else
            gp.AddRectangle(rc)
        End If
        Return gp
    End Function
End Module
