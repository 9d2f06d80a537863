''' <summary>
''' Checks Form1's image-to-PDF tab: each case picks a page-size radio button, converts a generated
''' image through Button6, then reads the output back to compare page sizes and the pixel size of
''' the embedded image.
''' </summary>
Public Class ImageTests
    ''' <summary>
    ''' Checks the size choice, names the output after the image with a .pdf extension, and asserts
    ''' the success message before returning that path.
    ''' </summary>
    Private Shared Function Convert(f As Form1, choice As RadioButton, image As String) As String
        choice.Checked = True
        f.TextBox_Img.Text = image
        f.TextBox_ImgPDF.Text = Path.ChangeExtension(image, ".pdf")
        Assert.Equal({"创建PDF文件成功"}, Answering(AddressOf f.Button6.PerformClick))
        Return f.TextBox_ImgPDF.Text
    End Function

    ' The pixel size of the image drawn on the first page.
    Private Shared Function DrawnPixels(file As String) As String
        Using doc = PdfReader.Open(file, PdfDocumentOpenMode.Import)
            Dim images = doc.Pages(0).Resources.Elements.GetDictionary("/XObject")
            ' The first XObject of the page is taken as the image; its reference is followed to
            ' the dictionary whose /Width and /Height hold pixel counts.
            Dim image = CType(CType(images.Elements.Values.First(), Advanced.PdfReference).Value, PdfDictionary)
            Return $"{image.Elements.GetInteger("/Width")}x{image.Elements.GetInteger("/Height")}"
        End Using
    End Function

    <Fact>
    Sub ImageBecomesAPageOfItsOwnSizeAFixedPaperSizeOrScaledTo2000Pixels()
        Dim dir = TempDir()
        Using f = Shown()
            f.TabControl1.SelectedIndex = 2
            Dim own = Convert(f, f.RadioButton_Src, MakeImage(Path.Combine(dir, "own.png"), 300, 150))
            ' 300x150 pixels at 96 dpi give 225x112.5 points, and the whole-number format in
            ' PageSizes rounds that to 225x113.
            Assert.Equal({"225x113"}, PageSizes(own))
            Assert.Equal("300x150", DrawnPixels(own))

            Dim a4 = Convert(f, f.RadioButton_A4, MakeImage(Path.Combine(dir, "a4.jpg"), 300, 150, Imaging.ImageFormat.Jpeg))
            ' The page is A4 in points while the image keeps its 300x150 pixels.
            Assert.Equal({"595x842"}, PageSizes(a4))
            Assert.Equal("300x150", DrawnPixels(a4))

            Dim auto = Convert(f, f.RadioButton_Auto, MakeImage(Path.Combine(dir, "auto.png"), 2400, 3000))
            ' The width 2400 becomes 2000, a factor of 5/6, so the height 3000 becomes 2500 and
            ' the aspect ratio is kept.
            Assert.Equal("2000x2500", DrawnPixels(auto))
        End Using
    End Sub

    <Fact>
    Sub ImageRejectsAMissingImageAndAnUnwritableOutput()
        Dim dir = TempDir()
        Using f = Shown()
            f.TabControl1.SelectedIndex = 2
            ' No image is set yet, so the source check rejects the run.
            f.TextBox_ImgPDF.Text = Path.Combine(dir, "own.pdf")
            Assert.Equal({"源图片文件设置有误"}, Answering(AddressOf f.Button6.PerformClick))

            f.TextBox_Img.Text = MakeImage(Path.Combine(dir, "own.png"), 30, 20)
            ' The folder "none" does not exist, so the output cannot be created.
            f.TextBox_ImgPDF.Text = Path.Combine(dir, "none", "own.pdf")
            Assert.Equal({"创建PDF文件设置有误"}, Answering(AddressOf f.Button6.PerformClick))
        End Using
    End Sub
End Class
