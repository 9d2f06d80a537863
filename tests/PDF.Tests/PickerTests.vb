''' <summary>
''' Checks that each browse button copies the dialog's answer into its text box, and records which
''' folder the folder dialog starts in and which default names the save dialogs offer.
''' </summary>
Public Class PickerTests
    <Fact>
    Sub PickersFillTheirBoxesFromTheDialogs()
        Dim dir = TempDir()
        Dim offered As New List(Of String)
        Dim started As New List(Of String)
        Dim src = MakePdf(Path.Combine(dir, "src.pdf"), 100)
        Dim image = MakeImage(Path.Combine(dir, "a.png"), 10, 10)
        Dim pages = Directory.CreateDirectory(Path.Combine(dir, "pages")).FullName
        Using f = Shown()
            Answering(AddressOf f.Button1.PerformClick, Typing(Nothing, src))
            f.TextBox_DstDir.Text = dir
            ' The folder dialog starts in whatever TextBox_DstDir holds, which the assertion on
            ' started confirms is dir.
            Answering(AddressOf f.Button2.PerformClick, Picking(started, pages))
            Assert.Equal({src, pages}, {f.TextBox_SrcPDF.Text, f.TextBox_DstDir.Text})
            Assert.Equal({dir}, started)

            f.TabControl1.SelectedIndex = 1
            ' A save dialog, so its offered default name is recorded.
            Answering(AddressOf f.Button3.PerformClick, Typing(offered, Path.Combine(dir, "m.pdf")))
            Assert.Equal(Path.Combine(dir, "m.pdf"), f.TextBox_MergeFile.Text)

            f.TabControl1.SelectedIndex = 2
            Answering(AddressOf f.Button4.PerformClick, Typing(Nothing, image))
            Answering(AddressOf f.Button5.PerformClick, Typing(offered, Path.Combine(dir, "i.pdf")))
            Assert.Equal({image, Path.Combine(dir, "i.pdf")}, {f.TextBox_Img.Text, f.TextBox_ImgPDF.Text})
        End Using
        ' The offered names end in today's date, so the date is taken when checking.
        Dim today = Now.ToString("yyyy-MM-dd")
        Assert.Equal({"Merge-" & today, "Image-" & today}, offered)
    End Sub
End Class
