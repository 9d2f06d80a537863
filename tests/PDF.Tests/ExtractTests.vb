''' <summary>
''' Checks Form1's page extraction: a source PDF whose pages differ in width is built, the form's
''' fields are filled, the extract button is clicked through Answering, and the message box texts
''' and written files are compared.
''' </summary>
Public Class ExtractTests
    <Fact>
    Sub ExtractWritesOnePdfPerPageNamedByPageNumberUpToTheLastPage()
        Dim dir = TempDir()
        Using f = Shown()
            f.TextBox_SrcPDF.Text = MakePdf(Path.Combine(dir, "src.pdf"), 101, 102, 103, 104, 105)
            f.TextBox_DstDir.Text = dir
            ' An end page of 100 lies past the five-page source, yet pages 3 to 5 are still
            ' written.
            f.NumericUpDown_a.Value = 3
            f.NumericUpDown_b.Value = 100

            Assert.Equal({"执行完毕"}, Answering(AddressOf f.Button_Exract.PerformClick))

            ' Page n was made 100 + n points wide, so each output's width shows which source page
            ' it holds.
            For page = 3 To 5
                Assert.Equal({$"{100 + page}x200"}, PageSizes(Path.Combine(dir, $"{page}.pdf")))
                Assert.Contains($"{page}.pdf提取成功!", f.RichTextBox_Exract.Text)
            Next
            ' The source plus 3.pdf, 4.pdf and 5.pdf make four files.
            Assert.Equal(4, Directory.GetFiles(dir).Length)
        End Using
    End Sub

    <Fact>
    Sub ExtractRejectsAMissingSourceOrFolderAndAStartPastTheLastPage()
        Dim dir = TempDir()
        Dim src = MakePdf(Path.Combine(dir, "src.pdf"), 101, 102)
        Using f = Shown()
            f.TextBox_SrcPDF.Text = Path.Combine(dir, "none.pdf")
            f.TextBox_DstDir.Text = dir
            Assert.Equal({"请选择正确的【源PDF文件】"}, Answering(AddressOf f.Button_Exract.PerformClick))

            f.TextBox_SrcPDF.Text = src
            f.TextBox_DstDir.Text = Path.Combine(dir, "none")
            Assert.Equal({"请选择正确的【提取文件目录】"}, Answering(AddressOf f.Button_Exract.PerformClick))

            f.TextBox_DstDir.Text = dir
            ' The source has two pages, so start page 3 is past its end.
            f.NumericUpDown_a.Value = 3
            Assert.Equal({"【提取文件范围】有误"}, Answering(AddressOf f.Button_Exract.PerformClick))
            ' Only the source remains, so no rejected run wrote output.
            Assert.Equal({src}, Directory.GetFiles(dir))
        End Using
    End Sub
End Class
