' Clips a control to a rounded rectangle: four quarter-pies form the corners, three rectangles
' fill the middle and both side strips, and their union becomes the control's Region.
Namespace Helpers
Module ControlShapes
    Public Sub ApplyRoundedCorners(ByVal target As Control, Optional ByVal diameter As Single = 48)
        Dim path As New System.Drawing.Drawing2D.GraphicsPath
        path.AddPie(0, 0, diameter, diameter, 180, 90)
        path.AddPie((target.Width - diameter), 0, diameter, diameter, 270, 90)
        path.AddPie(0, (target.Height - diameter), diameter, diameter, 90, 90)
        path.AddPie((target.Width - diameter), (target.Height - diameter), diameter, diameter, 0, 90)
        ' For Width 200 and diameter 48, this covers x 24 to 176 at full height; the strips below
        ' fill x 0–24 and 176–200.
        path.AddRectangle(New System.Drawing.Rectangle(CInt((diameter / 2)), 0, CInt((target.Width - diameter)), target.Height))
        path.AddRectangle(New System.Drawing.Rectangle(0, CInt((diameter / 2)), CInt((diameter / 2)), CInt((target.Height - diameter))))
        path.AddRectangle(New System.Drawing.Rectangle(CInt((target.Width - (diameter / 2))), CInt((diameter / 2)), CInt((diameter / 2)), CInt((target.Height - diameter))))
        target.Region = New System.Drawing.Region(path)
    End Sub
End Module
End Namespace
