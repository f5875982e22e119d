' Compares screenshots pixel by pixel, turns difference masks and pixel lists into images,
' captures the whole desktop and builds the file paths of a recording's screenshots.
' Picture_Comparison loads a recorded image, a compare image and a mask, then returns the
' coordinates that differ where the mask is white. GetHighlightedDifferencesScreenshot paints such
' coordinates onto a copy of an image. The path helpers all resolve into the folder
' Tests\<LoggingMain.gRecordingName>\Screenshots under the application base directory, so their
' results follow that shared name's value at call time.
Imports System.Drawing.Bitmap

Public Class Functions_Screenshot
    ''' <summary>
    ''' Returns the coordinates where the recorded image differs from the compare image and the mask
    ''' is opaque white. "NOSCREENSHOT" is the sentinel for "no second recording". When a second
    ''' recording is given, both are compared in one pass and the list with fewer differences is
    ''' returned.
    ''' </summary>
    Public Shared Function Picture_Comparison(Path_Recorded As String, Path_Compare As String, Path_Exceptional As String, Optional Path_RecordedSecondly As String = "NOSCREENSHOT") As List(Of PixelToHighlight)
        Dim List_Difference As New List(Of PixelToHighlight)
        Dim List_DifferenceSS As New List(Of PixelToHighlight)
        Dim True_Difference As Long
        Dim True_Difference_SS As Long
        Using Image_Recorded As Image = Image.FromFile(Path_Recorded)
            Using Image_Compare As Image = Image.FromFile(Path_Compare)
                Dim Image_RecordedSecondly As Image = Nothing
                If Path_RecordedSecondly <> "NOSCREENSHOT" Then
                    Image_RecordedSecondly = Image.FromFile(Path_RecordedSecondly)
                End If
                ' A missing mask is created by copying DefaultExSs.png from the base directory to
                ' Path_Exceptional, so the file then stays beside the screenshot and is reused on
                ' later calls.
                If Not IO.File.Exists(Path_Exceptional) Then
                    IO.File.Copy(IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "DefaultExSs.png"), Path_Exceptional)
                End If
                Using Image_Exceptional As Image = Image.FromFile(Path_Exceptional)

                    ' Every bitmap is scaled to the recorded image's size, so GetPixel(x, y) is in
                    ' range for all of them. For example, a 1920x1080 compare image against a
                    ' 1280x1024 recording is stretched to 1280x1024 before any pixel is read.
                    Using Bitmap_Recorded As Bitmap = New Bitmap(Image_Recorded, Image_Recorded.Size)
                        Using Bitmap_Compare As Bitmap = New Bitmap(Image_Compare, Image_Recorded.Size)
                            Using Bitmap_Exceptional As Bitmap = New Bitmap(Image_Exceptional, Image_Recorded.Size)
                                If Path_RecordedSecondly <> "NOSCREENSHOT" Then
                                    Using Bitmap_RecordedSecondly As Bitmap = New Bitmap(Image_RecordedSecondly, Image_Recorded.Size)
                                        Dim y As Integer, x As Integer
                                        For y = 0 To (Image_Recorded.Height - 1)
                                            For x = 0 To (Image_Recorded.Width - 1)
                                                If Bitmap_Recorded.GetPixel(x, y) <> Bitmap_Compare.GetPixel(x, y) Then
                                                    ' The mask decides which pixels count: only exact
                                                    ' white counts, and any other mask color excludes
                                                    ' that pixel from both the count and the list.
                                                    If Bitmap_Exceptional.GetPixel(x, y).ToArgb = Color.White.ToArgb Then
                                                        True_Difference += 1
                                                        List_Difference.Add(New PixelToHighlight() With {.XCoordinate = x, .YCoordinate = y})
                                                    End If
                                                End If
                                                ' The second recording is tested against the same
                                                ' compare image and mask, so its count can be
                                                ' weighed against the first.
                                                If Bitmap_RecordedSecondly.GetPixel(x, y) <> Bitmap_Compare.GetPixel(x, y) Then
                                                    If Bitmap_Exceptional.GetPixel(x, y).ToArgb = Color.White.ToArgb Then
                                                        True_Difference_SS += 1
                                                        List_DifferenceSS.Add(New PixelToHighlight() With {.XCoordinate = x, .YCoordinate = y})
                                                    End If
                                                End If
                                            Next
                                        Next
                                    End Using
                                    ' This image was opened outside a Using block, so it is
                                    ' disposed here, after the bitmap made from it.
                                    Image_RecordedSecondly.Dispose()
                                Else
                                    Dim y As Integer, x As Integer
                                    For y = 0 To (Image_Recorded.Height - 1)
                                        For x = 0 To (Image_Recorded.Width - 1)
                                            If Bitmap_Recorded.GetPixel(x, y) <> Bitmap_Compare.GetPixel(x, y) Then
                                                If Bitmap_Exceptional.GetPixel(x, y).ToArgb = Color.White.ToArgb Then
                                                    True_Difference += 1
                                                    List_Difference.Add(New PixelToHighlight() With {.XCoordinate = x, .YCoordinate = y})
                                                End If
                                            End If
                                        Next
                                    Next
                                End If
                            End Using
                        End Using
                    End Using

                End Using
            End Using
        End Using

        If Path_RecordedSecondly = "NOSCREENSHOT" Then Return List_Difference
        ' The recording closer to the compare image wins. With 120 differences against 40, the
        ' second list is returned. Equal counts return the first list. Each counter always equals
        ' its list's Count.
        If True_Difference > True_Difference_SS Then
            Return List_DifferenceSS
        Else
            Return List_Difference
        End If
    End Function
    ''' <summary>
    ''' Returns a copy of the mask in which every pixel that is not exactly white becomes black and
    ''' white stays white. The result is a two-color picture of the excluded areas.
    ''' </summary>
    Public Shared Function ExceptionalPathToBlack(SourcePath As String) As Bitmap
        Dim oReturnBMP As Bitmap = Nothing

        ' The image is read through a memory stream and copied into a new bitmap. EditedBMP
        ' therefore does not depend on the stream that is disposed at End Using.
        Using tStream = Play.FileToMemoryStream(SourcePath), tImage = Image.FromStream(tStream), BMP_Exceptional As New Bitmap(tImage), tClone As Bitmap = CType(BMP_Exceptional.Clone, Bitmap), EditedBMP As Bitmap = New Bitmap(tClone)
            Dim y As Integer, x As Integer
            For y = 0 To (EditedBMP.Height - 1)
                For x = 0 To (EditedBMP.Width - 1)
                    If EditedBMP.GetPixel(x, y).ToArgb <> Color.White.ToArgb Then
                        EditedBMP.SetPixel(x, y, Color.Black)
                    End If
                Next
            Next
            ' A clone is needed because EditedBMP is disposed when the Using block ends. Clone
            ' returns Object, which is assigned to the Bitmap here.
            oReturnBMP = EditedBMP.Clone
        End Using

        Return oReturnBMP

    End Function
    ''' <summary>
    ''' Copies the image at SourcePath and paints each listed coordinate as a 1x1 rectangle. The
    ''' brush's alpha of 200 out of 255 lets the original pixel show faintly through the paint. The
    ''' caller owns the returned bitmap.
    ''' </summary>
    Public Shared Function GetHighlightedDifferencesScreenshot(SourcePath As String, tFalsePixelList As List(Of PixelToHighlight)) As Bitmap
        Dim tStream = Play.FileToMemoryStream(SourcePath)
        Dim tImage = Image.FromStream(tStream)
        Dim tBMP As New Bitmap(tImage)
        Dim tClone = CType(tBMP.Clone(), Bitmap)
        Dim tEditBMP As New Bitmap(tClone)
        Dim tGraph As Graphics = Graphics.FromImage(tEditBMP)
        Dim tBrush As New SolidBrush(Color.FromArgb(200, 255, 0, 220))
        ' An empty list returns an unchanged copy of the source image.
        For Each tPixel As PixelToHighlight In tFalsePixelList
            tGraph.FillRectangle(tBrush, tPixel.XCoordinate, tPixel.YCoordinate, 1, 1)
        Next
        tBrush.Dispose()
        tGraph.Dispose()
        ' Only tEditBMP survives, because it is its own bitmap. Disposing the clone, image and
        ' stream leaves it usable.
        tBMP.Dispose()
        tClone.Dispose()
        tImage.Dispose()
        tStream.Dispose()
        Return tEditBMP
    End Function
    Public Shared Function RecordScreenshot() As Bitmap
        ' The bitmap is sized to the virtual screen, the rectangle around all screens. Two
        ' 1920x1080 screens and one 1280x1024 screen side by side give 5120x1080.
        Dim tWidth As Integer = SystemInformation.VirtualScreen.Width
        Dim tHeight As Integer = SystemInformation.VirtualScreen.Height

        Dim tBMP As New Bitmap(tWidth, tHeight)
        Dim tGraph As Graphics = Graphics.FromImage(tBMP)
        ' The virtual screen's origin can be negative when a screen lies left of or above the
        ' primary one. It is copied to 0,0 so the whole desktop fits the bitmap.
        tGraph.CopyFromScreen(SystemInformation.VirtualScreen.X, SystemInformation.VirtualScreen.Y, 0, 0, SystemInformation.VirtualScreen.Size)
        tGraph.Dispose()
        Return tBMP
    End Function

    ''' <summary>
    ''' Returns every file in the recording's screenshot folder that is named after the given name,
    ''' alone or followed by an underscore, so the _Compare, _Highlighted and similar variants match
    ''' too, and Shot1 does not find Shot10.
    ''' </summary>
    Public Shared Function GetFullRecordedPathFromRecordedPath(RecordedScreenshotPath As String) As String()
        Dim ReturnList As New List(Of String)
        Dim List_Screenshots As New List(Of String)

        Dim ScreenshotPath As String = IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Tests", LoggingMain.gRecordingName, "Screenshots")
        ' Throws if the recording's Screenshots folder does not exist.
        List_Screenshots.AddRange(IO.Directory.GetFiles(ScreenshotPath))

        For Each tName In List_Screenshots
            Dim tFile = IO.Path.GetFileNameWithoutExtension(tName)
            ' The extension is ignored, so a .png and a .bmp of the same name both match.
            If tFile = RecordedScreenshotPath OrElse tFile.StartsWith(RecordedScreenshotPath & "_") Then
                ReturnList.Add(tName)
            End If
        Next

        Return ReturnList.ToArray
    End Function

    ''' <summary>
    ''' The mask lies beside the screenshot with the suffix _Exceptional, like the other derived
    ''' files.
    ''' </summary>
    Public Shared Function GetExeptionalPathFromRecordedPath(RecordedScreenshotPath As String) As String
        ' The argument is the bare screenshot name. The suffix and extension are appended, so
        ' "Shot1" becomes Shot1_Exceptional.png in the recording's Screenshots folder.
        Return IO.Path.Combine(New String() {System.AppDomain.CurrentDomain.BaseDirectory, "Tests", LoggingMain.gRecordingName, "Screenshots", RecordedScreenshotPath + "_Exceptional.png"})
    End Function

    Public Shared Function GetComparePathFromRecordedPath(RecordedScreenshotPath As String) As String
        ' Same folder and naming scheme as the mask, with the suffix _Compare.png.
        Return IO.Path.Combine(New String() {System.AppDomain.CurrentDomain.BaseDirectory, "Tests", LoggingMain.gRecordingName, "Screenshots", RecordedScreenshotPath + "_Compare.png"})
    End Function

    Public Shared Function GetHighlightedPathFromRecordedPath(RecordedScreenshotPath As String) As String
        ' Suffix _Highlighted.png, for an image produced from a difference list.
        Return IO.Path.Combine(New String() {System.AppDomain.CurrentDomain.BaseDirectory, "Tests", LoggingMain.gRecordingName, "Screenshots", RecordedScreenshotPath + "_Highlighted.png"})
    End Function
    Public Shared Function GetSecondlyRecordedPathFromRecordedPath(RecordedScreenshotPath As String) As String
        ' Suffix _SecondCompare.png, for the second recording.
        Return IO.Path.Combine(New String() {System.AppDomain.CurrentDomain.BaseDirectory, "Tests", LoggingMain.gRecordingName, "Screenshots", RecordedScreenshotPath + "_SecondCompare.png"})
    End Function
    Public Shared Function GetHighlightedExceptionalPathFromRecordedPath(RecordedScreenshotPath As String) As String
        ' Suffix _HighlightedExceptional.png, in the same folder as the other derived files.
        Return IO.Path.Combine(New String() {System.AppDomain.CurrentDomain.BaseDirectory, "Tests", LoggingMain.gRecordingName, "Screenshots", RecordedScreenshotPath + "_HighlightedExceptional.png"})
    End Function

    Public Shared Function getWrongPixel()
        Return Nothing
    End Function
End Class
