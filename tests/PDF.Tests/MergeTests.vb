''' <summary>
''' Checks merging: rows are put straight into ListView_File, the output path is set, Button_Merge
''' is clicked through Answering, and the merged page sizes or error message texts are compared.
''' </summary>
Public Class MergeTests
    Private Shared Sub AddRow(f As Form1, file As String)
        ' Row columns are number, file name and full path, the layout the merge reads; no dialog
        ' or sorting is involved.
        Dim row As New ListViewItem((f.ListView_File.Items.Count + 1).ToString)
        row.SubItems.Add(Path.GetFileName(file))
        row.SubItems.Add(file)
        f.ListView_File.Items.Add(row)
    End Sub

    <Fact>
    Sub MergeWritesThePdfsAndImagesOfTheListInOrder()
        Dim dir = TempDir()
        Using f = Shown()
            f.TabControl1.SelectedIndex = 1
            AddRow(f, MakePdf(Path.Combine(dir, "a.pdf"), 101, 102))
            AddRow(f, MakeImage(Path.Combine(dir, "c.png"), 300, 150))
            AddRow(f, MakePdf(Path.Combine(dir, "b.pdf"), 103))
            f.TextBox_MergeFile.Text = Path.Combine(dir, "merged.pdf")

            Assert.Equal({"合并PDF文件完成"}, Answering(AddressOf f.Button_Merge.PerformClick))

            ' Pages follow list order, with the 300x150-pixel PNG becoming a 225x113-point page
            ' between the two PDFs.
            Assert.Equal({"101x200", "102x200", "225x113", "103x200"}, PageSizes(f.TextBox_MergeFile.Text))
        End Using
    End Sub

    <Fact>
    Sub MergeRejectsAnEmptyListAnUnwritableOutputAndAMissingFile()
        Dim dir = TempDir()
        Using f = Shown()
            f.TabControl1.SelectedIndex = 1
            f.TextBox_MergeFile.Text = Path.Combine(dir, "merged.pdf")
            ' An empty list is rejected before the output path is checked.
            Assert.Equal({"没有需要合并的PDF"}, Answering(AddressOf f.Button_Merge.PerformClick))

            AddRow(f, MakePdf(Path.Combine(dir, "a.pdf"), 101))
            f.TextBox_MergeFile.Text = Path.Combine(dir, "none", "merged.pdf")
            Assert.Equal({"没有正确设置合并文件路径"}, Answering(AddressOf f.Button_Merge.PerformClick))

            f.TextBox_MergeFile.Text = Path.Combine(dir, "merged.pdf")
            For Each missing In {"gone.pdf", "gone.png"}
                ' Only the path column is changed, so a missing PDF and a missing image both give
                ' the same open error.
                f.ListView_File.Items(0).SubItems(2).Text = Path.Combine(dir, missing)
                Assert.Equal({"打开文件[" & Path.Combine(dir, missing) & "]出错"}, Answering(AddressOf f.Button_Merge.PerformClick))
            Next
        End Using
    End Sub
End Class
