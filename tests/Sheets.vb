''' <summary>
''' Whether a sheet's area is left as it was when it is blanked and drawn again by redraw, that is,
''' whether it already shows what redraw draws.
''' </summary>
Public Class Sheets
    Public Shared Function Unchanged(ByVal sheet As Bitmap, ByVal area As Rectangle, ByVal redraw As Action) As Boolean
        Dim drawn = sheet.Clone(area, sheet.PixelFormat)
        Graphics.FromImage(sheet).FillRectangle(Brushes.White, area)
        redraw()
        Return Enumerable.Range(0, area.Width * area.Height).All(Function(i) drawn.GetPixel(i Mod area.Width, i \ area.Width) = sheet.GetPixel(area.X + i Mod area.Width, area.Y + i \ area.Width))
    End Function
End Class
