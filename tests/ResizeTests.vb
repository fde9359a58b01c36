''' <summary>
''' 仕事2 (ドロップした画像の縮小と保存)、仕事3 (画質の補正)、仕事5 (画像でないファイル)。
''' </summary>
Public Class ResizeTests

    <Fact>
    Public Sub DroppedImagesAreScaledToLongSideAndSavedBesideAsJpeg()
        Dim dir As String = NewFolder()
        ' The save dialog and refinement are both off, so each drop saves straight to a .jpg
        ' beside its source.
        Dim f As LnResize.Main = StartMain("SaveDialogFlag", 0, "RefineFlag", 0)
        ' The default long side is 800, the third size button: 1000x500 gives 800x400, 300x900
        ' gives 267x800 (266.67 rounded), and 200x100 is kept because enlarging is off.
        Drop(f, MakeImage(dir + "/wide.jpg", 1000, 500, ImageFormat.Jpeg),
             MakeImage(dir + "/tall.png", 300, 900, ImageFormat.Png),
             MakeImage(dir + "/small.png", 200, 100, ImageFormat.Png))
        f.Close()
        ' wide.jpg is overwritten in place by its own output.
        Assert.Equal("800x400 Format24bppRgb", ImageInfo(dir + "/wide.jpg"))
        Assert.Equal("267x800 Format24bppRgb", ImageInfo(dir + "/tall.jpg"))
        Assert.Equal("200x100 Format24bppRgb", ImageInfo(dir + "/small.jpg"))
        Assert.Equal(ImageFormat.Jpeg, Image.FromFile(dir + "/tall.jpg").RawFormat)
    End Sub

    <Fact>
    Public Sub SmallImageIsEnlargedWhenSetAndSavedAs24BitBmp()
        Dim dir As String = NewFolder()
        ' ExpandFlag 1 lets small images grow, and SaveFormat 1 selects 24-bit BMP.
        Dim f As LnResize.Main = StartMain("SaveDialogFlag", 0, "RefineFlag", 0, "ExpandFlag", 1, "SaveFormat", 1)
        ' 100x200 is enlarged to 400x800, making the long side 800.
        Drop(f, MakeImage(dir + "/small.gif", 100, 200, ImageFormat.Gif))
        f.Close()
        Assert.Equal("400x800 Format24bppRgb", ImageInfo(dir + "/small.bmp"))
        Assert.Equal(ImageFormat.Bmp, Image.FromFile(dir + "/small.bmp").RawFormat)
    End Sub

    '---- 輝度 100 と 120 が半分ずつの画像: 累積度数は 50% と 100%
    Private Function Corrected(ByVal intensity As Integer) As Integer()
        ' Builds a 40x20 image with a 100-gray left half and a 120-gray right half, saves it as
        ' BMP with the given intensity, and returns one left pixel's RGB plus one right pixel's
        ' red.
        Dim dir As String = NewFolder()
        Using bmp As New Bitmap(40, 20)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.FromArgb(100, 100, 100))
                g.FillRectangle(New SolidBrush(Color.FromArgb(120, 120, 120)), 20, 0, 20, 20)
            End Using
            bmp.Save(dir + "/gray.png", ImageFormat.Png)
        End Using
        Dim f As LnResize.Main = StartMain("SaveDialogFlag", 0, "SaveFormat", 1, "Intensity", intensity)
        Drop(f, dir + "/gray.png")
        ' The progress bar is sized to the 40-pixel image width.
        Assert.Equal(40, f.ProgressBar1.Maximum)
        f.Close()
        Using result As New Bitmap(dir + "/gray.bmp")
            Return {result.GetPixel(5, 10).R, result.GetPixel(5, 10).G, result.GetPixel(5, 10).B, result.GetPixel(35, 10).R}
        End Using
    End Function

    <Fact>
    Public Sub CorrectionSpreadsLevelsByCumulativeHistogramBlendedByIntensity()
        ' 50%: 100 + (127.5 - 100) * 0.5 = 113.75 → 114、120 + (255 - 120) * 0.5 = 187.5 → 188
        Assert.Equal({114, 114, 114, 188}, Corrected(50))
        ' Intensity 0 leaves both levels unchanged.
        Assert.Equal({100, 100, 100, 120}, Corrected(0))
    End Sub

    <Fact>
    Public Sub FileThatIsNotAnImageIsReportedAndSkipped()
        Dim dir As String = NewFolder()
        IO.File.WriteAllText(dir + "/memo.txt", "memo")
        Dim message As String = Nothing
        Dim f As LnResize.Main = StartMain()
        OnModal(Sub(box)
                    ' The message text is read through a private field of the platform's message
                    ' box form.
                    message = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    box.Close()
                End Sub)
        Drop(f, dir + "/memo.txt")
        f.Close()
        Assert.Contains("memo.txt は対象となる画像ファイルではありません。", message)
        ' No output was written, so only the source remains.
        Assert.Equal({dir + "/memo.txt"}, IO.Directory.GetFiles(dir))
    End Sub

End Class
