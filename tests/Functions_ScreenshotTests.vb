''' <summary>
''' Exercises Functions_Screenshot on 40x30 PNGs in Tests\Login\Screenshots: comparing a recorded
''' shot with a compare shot, an optional mask and an optional second recording. It also covers
''' highlighting the differences, blackening a mask, capturing the screen and listing a shot's
''' variants. Each test starts from the current recording Login and a uniformly gray Shot.png.
''' </summary>
Public Class Functions_ScreenshotTests
    ReadOnly Screenshots As String = Path.Combine(BaseDir, "Tests", "Login", "Screenshots")
    ReadOnly Recorded As String = Path.Combine(Screenshots, "Shot.png")
    ReadOnly Compare As String
    ReadOnly Mask As String

    ' Each test starts with recording Login, a gray recorded screenshot Shot.png and no mask.
    Public Sub New()
        Reset("Login")
        Directory.CreateDirectory(Screenshots)
        LoggingMain.gRecordingName = "Login"
        SaveImage(Recorded, Color.Gray, Color.Red)
        ' These paths are built after gRecordingName is set, since the path helpers place files
        ' under the current recording.
        Compare = Functions_Screenshot.GetComparePathFromRecordedPath("Shot")
        Mask = Functions_Screenshot.GetExeptionalPathFromRecordedPath("Shot")
    End Sub

    ''' <summary>
    ''' Saves a 40x30 image of the background colour with the given pixels in the other colour.
    ''' </summary>
    Private Shared Sub SaveImage(file As String, background As Color, changedColor As Color, ParamArray changed As Point())
        Using bmp As New Bitmap(40, 30)
            Using g = Graphics.FromImage(bmp)
                g.Clear(background)
            End Using
            For Each p In changed
                bmp.SetPixel(p.X, p.Y, changedColor)
            Next
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    ''' Sorting by X makes the assertions independent of the order in which differences are
    ''' returned; every X is distinct in these tests.
    ''' </summary>
    Private Shared Function Points(list As List(Of PixelToHighlight)) As Point()
        Return list.Select(Function(p) New Point(p.XCoordinate, p.YCoordinate)).OrderBy(Function(p) p.X).ToArray
    End Function

    <Fact>
    Public Sub ComparisonCopiesDefaultMaskFindsCornerHidesMaskedAndHighlights()
        ' Three red pixels on gray give exactly three differences from the all-gray recorded shot.
        SaveImage(Compare, Color.Gray, Color.Red, New Point(0, 0), New Point(10, 10), New Point(20, 5))

        ' No mask exists yet; the assertions show that this call creates Shot_Exceptional.png and
        ' still reports all three differences.
        Dim first = Functions_Screenshot.Picture_Comparison(Recorded, Compare, Mask)
        Assert.True(File.Exists(Path.Combine(Screenshots, "Shot_Exceptional.png")))
        Assert.Equal({New Point(0, 0), New Point(10, 10), New Point(20, 5)}, Points(first))

        ' A white mask with one black pixel at (20,5) hides only that difference.
        SaveImage(Mask, Color.White, Color.Black, New Point(20, 5))
        Dim masked = Functions_Screenshot.Picture_Comparison(Recorded, Compare, Mask)
        Assert.Equal({New Point(0, 0), New Point(10, 10)}, Points(masked))

        Dim highlightedPath As String = Functions_Screenshot.GetHighlightedPathFromRecordedPath("Shot")
        Functions_Screenshot.GetHighlightedDifferencesScreenshot(Compare, masked).Save(highlightedPath)
        Using highlighted As New Bitmap(highlightedPath)
            For Each p In {New Point(0, 0), New Point(10, 10)}
                Dim c = highlighted.GetPixel(p.X, p.Y)
                ' Highlighted pixels are checked by range, strong red and blue with little green,
                ' not by one exact colour.
                Assert.True(c.R > 200 AndAlso c.G < 60 AndAlso c.B > 150, c.ToString)
            Next
            ' (20,5) was masked out, so it keeps the compare image's pure red.
            Assert.Equal(Color.Red.ToArgb, highlighted.GetPixel(20, 5).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub SecondRecordingIsChosenOnlyWhenItDiffersLess()
        Dim second As String = Functions_Screenshot.GetSecondlyRecordedPathFromRecordedPath("Shot")
        ' An all-white mask hides nothing, so every differing pixel counts.
        SaveImage(Mask, Color.White, Color.Black)
        SaveImage(Compare, Color.Gray, Color.Red, New Point(0, 0), New Point(10, 10), New Point(20, 5))
        SaveImage(second, Color.Gray, Color.Red, New Point(0, 0), New Point(20, 5))
        ' Compare differs from Shot.png at 3 pixels, but from the second recording only at
        ' (10,10), because both have red at (0,0) and (20,5); the shorter list wins.
        Assert.Equal({New Point(10, 10)}, Points(Functions_Screenshot.Picture_Comparison(Recorded, Compare, Mask, second)))

        ' A tie, 3 differences each, returns the first recording's list.
        SaveImage(second, Color.Gray, Color.Red, New Point(0, 0), New Point(10, 10), New Point(20, 5), New Point(1, 1), New Point(2, 2), New Point(3, 3))
        Assert.Equal({New Point(0, 0), New Point(10, 10), New Point(20, 5)}, Points(Functions_Screenshot.Picture_Comparison(Recorded, Compare, Mask, second)))
    End Sub

    <Fact>
    Public Sub ExceptionalPathToBlackTurnsEveryNonWhitePixelBlack()
        ' Yellow at two corners stands for any non-white colour; the test checks that both corners
        ' turn black while (10,10) stays white.
        SaveImage(Mask, Color.White, Color.Yellow, New Point(0, 0), New Point(39, 29))
        Using black = Functions_Screenshot.ExceptionalPathToBlack(Mask)
            Assert.Equal(Color.Black.ToArgb, black.GetPixel(0, 0).ToArgb)
            Assert.Equal(Color.Black.ToArgb, black.GetPixel(39, 29).ToArgb)
            Assert.Equal(Color.White.ToArgb, black.GetPixel(10, 10).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub RecordScreenshotCoversTheScreen()
        ' The virtual screen spans all monitors, so the shot must cover every one of them.
        Using shot = Functions_Screenshot.RecordScreenshot()
            Assert.Equal(SystemInformation.VirtualScreen.Size, shot.Size)
        End Using
    End Sub

    <Fact>
    Public Sub FullRecordedPathListsTheShotsVariantsOnly()
        SaveImage(Compare, Color.Gray, Color.Red)
        ' Other.png shares the folder but not the Shot name, so it must not be listed; no mask
        ' file exists here.
        SaveImage(Path.Combine(Screenshots, "Other.png"), Color.Gray, Color.Red)
        Dim found = Functions_Screenshot.GetFullRecordedPathFromRecordedPath("Shot").Select(Function(f) Path.GetFileName(f))
        Assert.Equal({"Shot.png", "Shot_Compare.png"}, found.OrderBy(Function(f) f, StringComparer.Ordinal))
    End Sub
End Class
