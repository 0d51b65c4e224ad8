''' <summary>
''' Whether a sheet's area shows what redraw draws there on its owner's page img, the one the sheet
''' was copied from, once that area of the page is blanked.
''' </summary>
Public Class Sheets
    Public Shared Function Unchanged(ByVal sheet As Bitmap, ByVal owner As Form, ByVal area As Rectangle, ByVal redraw As Action) As Boolean
        Dim drawn = sheet.Clone(area, sheet.PixelFormat)
        Dim page = CType(owner.GetType().GetField("img", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(owner), Bitmap)
        Graphics.FromImage(page).FillRectangle(Brushes.White, area)
        redraw()
        Return Enumerable.Range(0, area.Width * area.Height).All(Function(i) drawn.GetPixel(i Mod area.Width, i \ area.Width).ToArgb() = page.GetPixel(area.X + i Mod area.Width, area.Y + i \ area.Width).ToArgb())
    End Function
End Class
