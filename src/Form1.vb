' A Windows Forms tool that does three PDF jobs with PdfSharp: it splits a page range of a source
' PDF into one file per page, merges an ordered list of PDFs and images into one PDF, and turns a
' single image into a one-page PDF. Each job runs from a button handler that reads paths the
' picker buttons put into text boxes and checks them with message boxes. The merge list is
' ListView_File, whose column 0 holds a 1-based sequence number and column 2 the full path. The
' add, insert, remove and move handlers rewrite column 0 so that it stays equal to each row's
' index plus one.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text.RegularExpressions


Public Class Form1
    '选择源PDF文件
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "*.pdf|*.pdf"
        If ofd.ShowDialog() = DialogResult.OK Then
            TextBox_SrcPDF.Text = ofd.FileName
        End If
        ofd.Dispose()
    End Sub

    '选择目标目录
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim fbd As New FolderBrowserDialog()
        ' Opens the folder browser at the current folder when the text box already names an
        ' existing directory.
        If My.Computer.FileSystem.DirectoryExists(TextBox_DstDir.Text) Then
            fbd.SelectedPath = TextBox_DstDir.Text
        End If

        If fbd.ShowDialog() = DialogResult.OK Then
            TextBox_DstDir.Text = fbd.SelectedPath
        End If
        fbd.Dispose()
    End Sub

    '执行提取
    Private Sub Button_Exract_Click(sender As Object, e As EventArgs) Handles Button_Exract.Click
        '获取源PDF
        Dim sSrcPDF As String = TextBox_SrcPDF.Text
        If Not My.Computer.FileSystem.FileExists(sSrcPDF) Then
            MessageBox.Show("请选择正确的【源PDF文件】", "出错")
            Exit Sub
        End If

        '获取目标目录
        Dim sDstDir As String = TextBox_DstDir.Text
        If Not My.Computer.FileSystem.DirectoryExists(sDstDir) Then
            MessageBox.Show("请选择正确的【" & Label_DstDir.Text & "】", "出错")
            Exit Sub
        End If
        ' A trailing backslash lets the output file name be appended directly, for example
        ' folder\3.pdf.
        If Not sDstDir.EndsWith("\") Then
            sDstDir += "\"
        End If

        '打开源PDF文档
        Dim srcDoc As PdfDocument = PdfReader.Open(sSrcPDF, PdfDocumentOpenMode.Import)
        If srcDoc Is Nothing Then
            MessageBox.Show("打开PDF出错", "出错")
            Exit Sub
        End If

        RichTextBox_Exract.Clear()
        RichTextBox_Exract.AppendText("源PDF总页数: " + srcDoc.PageCount.ToString + vbCrLf)

        '执行提取
        Dim nmin As Integer = Math.Min(NumericUpDown_a.Value, NumericUpDown_b.Value)
        ' The two spinners may be set in either order, and Min/Max make the range ascending: a=8,
        ' b=3 extracts pages 3 through 8.
        Dim nmax As Integer = Math.Max(NumericUpDown_a.Value, NumericUpDown_b.Value)
        '提取的文件范围不能超过源PDF总页数
        If nmin > srcDoc.PageCount Then
            MessageBox.Show("【提取文件范围】有误", "出错")
            srcDoc.Close()
            Exit Sub
        End If
        ' A start page beyond the document is rejected, but an end page beyond it is clamped: a
        ' range of 3..50 on a 10-page file extracts pages 3..10.
        If nmax > srcDoc.PageCount Then
            nmax = srcDoc.PageCount
        End If

        ' Converts the 1-based page numbers into 0-based indices for srcDoc.Pages.
        nmin -= 1
        nmax -= 1
        While nmin <= nmax
            '依次创建拆解后的单独文件
            '创建一个新的PDFdocument 并同时复制源PDF的文件版本
            Dim tagDoc As PdfDocument = New PdfDocument
            ' Each output file is a new one-page document that takes its PDF version from the
            ' source.
            tagDoc.Version = srcDoc.Version

            '把源PDF中的页添加到新建的PDFdocument 
            tagDoc.AddPage(srcDoc.Pages(nmin))

            '数量变量累加
            nmin += 1

            '保存新建的PDFdocument
            Dim sDst As String = sDstDir & nmin.ToString & ".pdf"
            ' sDst is built after nmin was incremented, so it carries the 1-based page number:
            ' index 2 is saved as 3.pdf. A file of that name in the target folder is deleted first
            ' and then replaced.
            If My.Computer.FileSystem.FileExists(sDst) Then
                My.Computer.FileSystem.DeleteFile(sDst)
            End If
            tagDoc.Save(sDst)

            ' Logs each written file into the rich text box, under the page count line written
            ' before the loop.
            RichTextBox_Exract.AppendText(sDst + "提取成功!" + vbCrLf)
            '关闭文件流
            tagDoc.Close()
        End While
        '关闭文件流
        srcDoc.Close()

        MessageBox.Show("执行完毕", "成功")
    End Sub

    '一个测试PDF提取的代码
    Private Sub ExtractionTest()

        ' Uses fixed relative file names and copies pages 0 and 1, so it needs a source with at
        ' least two pages.
        Dim srcDoc As PdfDocument = PdfReader.Open("src.pdf", PdfDocumentOpenMode.Import)

        Dim sDst As String = "dst.pdf"
        '创建一个新的PDFdocument 
        '并同时复制源PDF的文件版本
        Dim tagDoc As PdfDocument = New PdfDocument
        tagDoc.Version = srcDoc.Version

        '此处需要循环添加，但由于PdfDocument 可添加多页，所以需要最后保存
        tagDoc.AddPage(srcDoc.Pages(0))
        tagDoc.AddPage(srcDoc.Pages(1))

        tagDoc.Save(sDst)
        '关闭文件流
        tagDoc.Dispose()
        srcDoc.Dispose()

    End Sub

    '选择合并文件
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim sfd As New SaveFileDialog()
        sfd.Filter = "*.pdf|*.pdf"
        ' Proposes a default merge file name stamped with the current date.
        sfd.FileName = "Merge-" & Now.ToString("yyyy-MM-dd")
        If sfd.ShowDialog() = DialogResult.OK Then
            TextBox_MergeFile.Text = sfd.FileName
        End If

        sfd.Dispose()

    End Sub

    '清空文件列表
    Private Sub 清空ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 清空ToolStripMenuItem.Click
        ' With the list empty there is nothing to insert after, so the menu item goes back to
        ' plain add.
        ListView_File.Items.Clear()
        添加ToolStripMenuItem.Text = "添加"
    End Sub

    '添加待合并的文件
    Private Sub 添加ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 添加ToolStripMenuItem.Click

        Dim ofd As New OpenFileDialog()
        ofd.Filter = "*.pdf|*.pdf|图片文件|*.png;*.jpeg;*.jpg|所有文件|*.pdf;*.png;*.jpeg;*.jpg"
        ofd.Multiselect = True

        If ofd.ShowDialog() = DialogResult.OK Then

            ' Builds one ClassFile per chosen file. strKey is the name before the last dot, and
            ' intKey is the first run of digits in it. For example, scan12_3.jpg gives strKey
            ' scan12_3 and intKey 12.
            Dim farray As New List(Of ClassFile)
            Dim findk As New Regex("\d+")
            For Each f As String In ofd.FileNames
                Dim acls As New ClassFile
                acls.path = f
                acls.fileName = My.Computer.FileSystem.GetFileInfo(f).Name
                ' InStrRev returns a 1-based position, so Mid with length npos - 1 keeps
                ' everything before the last dot.
                Dim npos As Integer = InStrRev(acls.fileName, ".") '找到最后的点
                acls.strKey = Mid(acls.fileName, 1, npos - 1)
                If findk.IsMatch(acls.strKey) Then
                    Long.TryParse(findk.Match(acls.strKey).Value, acls.intKey)
                End If

                farray.Add(acls)
            Next

            ' Orders files by their number first, so 2.jpg comes before 10.jpg, unlike plain text
            ' order. An intKey of -1 sorts after every numbered file, and equal numbers fall back
            ' to comparing strKey as text.
            Dim lessThan = Function(x As ClassFile, y As ClassFile) As Boolean
                               If x.intKey = y.intKey Then
                                   Return x.strKey < y.strKey
                               Else
                                   If x.intKey = -1 Then
                                       Return False
                                   End If

                                   If y.intKey = -1 Then
                                       Return True
                                   End If

                                   Return x.intKey < y.intKey
                               End If
                           End Function
            ' List.Sort needs a -1/0/1 Comparison, so the less-than test is asked in both
            ' directions and a tie in both returns 0.
            farray.Sort(Function(x, y) If(lessThan(x, y), -1, If(lessThan(y, x), 1, 0)))

            Dim nid As Integer = 0
            Dim fileLst As New List(Of ListViewItem)
            ' With no selection the new files are appended, numbered on from the current row
            ' count.
            If ListView_File.SelectedItems.Count = 0 Then
                nid = ListView_File.Items.Count
                For Each f As ClassFile In farray
                    nid += 1
                    Dim fitem As New ListViewItem(nid.ToString)
                    fitem.SubItems.Add(f.fileName)
                    fitem.SubItems.Add(f.path)

                    fileLst.Add(fitem)
                Next
                ListView_File.Items.AddRange(fileLst.ToArray)
                ' Selecting the last row makes the next add take the insert branch after that row,
                ' which still puts the new files at the end.
                ListView_File.Items(ListView_File.Items.Count - 1).Selected = True

            Else
                ' The selected row's number equals its index plus one, so it is also the index of
                ' the row just after it.
                nid = ListView_File.SelectedItems(0).SubItems(0).Text

                ' Rows after the selection are renumbered first to leave room. With row 2 of 5
                ' selected and 3 files added, the rows at indices 2..4 become 6, 7 and 8.
                Dim snext As Integer = nid + farray.Count + 1
                For i As Integer = nid To ListView_File.Items.Count - 1
                    ListView_File.Items(i).SubItems(0).Text = snext.ToString
                    snext += 1
                Next

                For Each f As ClassFile In farray
                    nid += 1
                    Dim fitem As New ListViewItem(nid.ToString)
                    fitem.SubItems.Add(f.fileName)
                    fitem.SubItems.Add(f.path)

                    ' Each new item goes in at index nid - 1, right after the previous one. In the
                    ' example they land at indices 2..4 with numbers 3, 4 and 5.
                    ListView_File.Items.Insert(nid - 1, fitem)
                Next
            End If

        End If

        ListView_File.Focus()
    End Sub

    '控制按钮的可用性
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' Insert, remove, open and the moves only make sense with a selection, and only the first
        ' selected row is moved or opened.
        If ListView_File.SelectedItems.Count = 0 Then
            添加ToolStripMenuItem.Text = "添加"
            移除ToolStripMenuItem.Enabled = False
            上移ToolStripMenuItem.Enabled = False
            下移ToolStripMenuItem.Enabled = False
            打开ToolStripMenuItem.Enabled = False
        Else
            打开ToolStripMenuItem.Enabled = True
            添加ToolStripMenuItem.Text = "插入"
            移除ToolStripMenuItem.Enabled = True
            ' The first row cannot move up and the last row cannot move down. The move handlers
            ' rely on these disabled states or guards.
            If ListView_File.SelectedItems(0).Index = 0 Then
                上移ToolStripMenuItem.Enabled = False
            Else
                上移ToolStripMenuItem.Enabled = True
            End If

            If ListView_File.SelectedItems(0).Index + 1 = ListView_File.Items.Count Then
                下移ToolStripMenuItem.Enabled = False
            Else
                下移ToolStripMenuItem.Enabled = True
            End If
        End If

        清空ToolStripMenuItem.Enabled = If(ListView_File.Items.Count = 0, False, True)
    End Sub

    '移除选中文件
    Private Sub 移除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 移除ToolStripMenuItem.Click

        ' The selected items are copied first because removing rows changes SelectedItems while it
        ' is being enumerated.
        Dim farray As New List(Of ListViewItem)
        For Each f In ListView_File.SelectedItems
            farray.Add(f)
        Next

        For Each f As ListViewItem In farray
            ListView_File.Items.Remove(f)
        Next

        ' After removal, the remaining rows are renumbered from 1 in their current order.
        Dim nid As Integer = 0
        For Each f As ListViewItem In ListView_File.Items
            nid += 1
            f.SubItems(0).Text = nid.ToString
        Next

        ListView_File.Focus()

    End Sub

    '选中文件上移
    Private Sub 上移ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 上移ToolStripMenuItem.Click

        If ListView_File.SelectedItems.Count = 0 Then Exit Sub

        Dim fSel As ListViewItem = ListView_File.SelectedItems(0)
        ' si is the target index. Once fSel is removed, the row that was above it sits at si and
        ' moves down one place, so it gets number si + 2.
        Dim si As Integer = fSel.Index - 1
        ListView_File.Items.Remove(fSel)
        ListView_File.Items(si).SubItems(0).Text = (si + 2).ToString
        fSel.SubItems(0).Text = (si + 1).ToString

        ListView_File.Items.Insert(si, fSel)
        fSel.Selected = True

        ListView_File.Focus()

    End Sub

    '选中文件下移
    Private Sub 下移ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 下移ToolStripMenuItem.Click
        If ListView_File.SelectedItems.Count = 0 Then Exit Sub

        Dim fSel As ListViewItem = ListView_File.SelectedItems(0)
        Dim si As Integer = fSel.Index
        ' The last row cannot move down, so the handler returns.
        If si + 1 = ListView_File.Items.Count Then Exit Sub

        ListView_File.Items.Remove(fSel)
        ' After removal, the row that followed the moved one sits at si and takes over the moved
        ' row's old number, si + 1.
        ListView_File.Items(si).SubItems(0).Text = fSel.SubItems(0).Text
        fSel.SubItems(0).Text = (si + 2).ToString

        ListView_File.Items.Insert(si + 1, fSel)
        fSel.Selected = True

        ListView_File.Focus()
    End Sub

    '执行合并
    Private Sub Button_Merge_Click(sender As Object, e As EventArgs) Handles Button_Merge.Click

        Dim sMergePDF As String = TextBox_MergeFile.Text

        If ListView_File.Items.Count = 0 Then
            MessageBox.Show("没有需要合并的PDF", "出错")
            Exit Sub
        End If

        Dim fbFirstOpen As Boolean = True
        ' An existing merge file is deleted. Otherwise an empty file is written to check that the
        ' path can be created; Save later overwrites it.
        If My.Computer.FileSystem.FileExists(sMergePDF) Then
            My.Computer.FileSystem.DeleteFile(sMergePDF)
        Else
            Try
                My.Computer.FileSystem.WriteAllText(sMergePDF, "", False)
            Catch ex As Exception
                '合并文件路径有问题
                MessageBox.Show("没有正确设置合并文件路径", "出错")
                Exit Sub
            End Try
        End If

        Dim myDoc As PdfDocument = New PdfDocument
        fbFirstOpen = True
        For Each t As ListViewItem In ListView_File.Items
            ' The extension in column 2 decides the branch. Anything not ending in .pdf, checked
            ' without regard to case, is loaded as an image.
            Dim f As String = t.SubItems(2).Text
            If f.ToLower.EndsWith(".pdf") Then
                ' Import mode lets its pages be added to the merged document. Only the first PDF
                ' in the list sets the output version.
                Dim fdoc As PdfDocument
                Try
                    fdoc = PdfReader.Open(f, PdfDocumentOpenMode.Import)
                Catch ex As Exception
                    fdoc = Nothing
                End Try
                ' On the first unreadable file, the merge stops and the result is not saved.
                If fdoc Is Nothing Then
                    MessageBox.Show("打开文件[" & f & "]出错", "出错")
                    myDoc.Close()
                    Exit Sub
                End If

                If fbFirstOpen Then
                    myDoc.Version = fdoc.Version '复制源PDF的文件版本
                    fbFirstOpen = False
                End If

                ' Appends every page of this PDF in order, so the list order becomes the page
                ' order of the merged file.
                For Each page In fdoc.Pages
                    myDoc.AddPage(page)
                Next

                '关闭文件流
                fdoc.Dispose()

            Else

                Dim fimg As XImage
                Try
                    fimg = XImage.FromFile(f)
                Catch ex As Exception
                    fimg = Nothing
                End Try
                If fimg Is Nothing Then
                    MessageBox.Show("打开文件[" & f & "]出错", "出错")
                    myDoc.Close()
                    Exit Sub
                End If

                ' Each image gets its own page sized to the image's point dimensions. Drawing it
                ' at 0,0 then fills the page exactly.
                Dim imgPage As PdfPage = myDoc.AddPage()
                imgPage.Width = XUnit.FromPoint(fimg.PointWidth)
                imgPage.Height = XUnit.FromPoint(fimg.PointHeight)
                Dim pgContent As XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(imgPage)
                pgContent.DrawImage(fimg, 0, 0)

                pgContent.Dispose()
                fimg.Dispose()

                GC.Collect()

            End If


        Next

        ' Everything is written to disk only here, in a single save.
        myDoc.Save(sMergePDF)
        myDoc.Dispose()

        MessageBox.Show("合并PDF文件完成", "完成")
    End Sub

    '选择图片文件
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Dim ofd As New OpenFileDialog()
        ofd.Filter = "*.png;*.jpeg;*.jpg|*.png;*.jpeg;*.jpg"
        If ofd.ShowDialog() = DialogResult.OK Then
            TextBox_Img.Text = ofd.FileName
        End If

        ofd.Dispose()
    End Sub

    '选择创建的文件名
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim sfd As New SaveFileDialog()
        sfd.Filter = "*.pdf|*.pdf"
        sfd.FileName = "Image-" & Now.ToString("yyyy-MM-dd")
        If sfd.ShowDialog() = DialogResult.OK Then
            TextBox_ImgPDF.Text = sfd.FileName
        End If

        sfd.Dispose()
    End Sub

    '执行创建PDF
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The image is loaded before the output path is touched, so a bad image path is reported
        ' first.
        Dim fimg As XImage
        Try
            fimg = XImage.FromFile(TextBox_Img.Text)
        Catch ex As Exception
            fimg = Nothing
        End Try
        If fimg Is Nothing Then
            MessageBox.Show("源图片文件设置有误", "出错")
            Exit Sub
        End If

        ' An existing output file is deleted. Otherwise an empty file is written and deleted again
        ' to check that the path can be created.
        If My.Computer.FileSystem.FileExists(TextBox_ImgPDF.Text) Then
            My.Computer.FileSystem.DeleteFile(TextBox_ImgPDF.Text)
        Else
            Try
                My.Computer.FileSystem.WriteAllText(TextBox_ImgPDF.Text, "", False)
                My.Computer.FileSystem.DeleteFile(TextBox_ImgPDF.Text)
            Catch ex As Exception
                '创建PDF文件设置有误
                MessageBox.Show("创建PDF文件设置有误", "出错")
                fimg.Dispose()
                Exit Sub
            End Try
        End If

        Dim myDoc As PdfDocument = New PdfDocument
        Dim imgPage As PdfPage = myDoc.AddPage()
        ' With a fixed paper size, the image is later drawn at its own size from the top-left
        ' corner and is not scaled to the paper.
        If RadioButton_A4.Checked Then
            imgPage.Size = PageSize.A4
        ElseIf RadioButton_A3.Checked Then
            imgPage.Size = PageSize.A3
        ElseIf RadioButton_A2.Checked Then
            imgPage.Size = PageSize.A2
        ElseIf RadioButton_A1.Checked Then
            imgPage.Size = PageSize.A1
        ElseIf RadioButton_A5.Checked Then
            imgPage.Size = PageSize.A5
        ElseIf RadioButton_Src.Checked Or fimg.PixelWidth < 2000 Or fimg.PixelHeight < 2000 Then
            '保留原始大小,
            imgPage.Width = XUnit.FromPoint(fimg.PointWidth)
            imgPage.Height = XUnit.FromPoint(fimg.PointHeight)
        Else
            fimg.Dispose()
            ' When both sides are at least 2000 pixels, the image is rescaled so its shorter side
            ' becomes 2000. For example, 4000x6000 uses scale 0.5 and becomes 2000x3000.
            Dim srcBmp As Bitmap = Image.FromFile(TextBox_Img.Text)
            Dim scaleMax As Double = 1
            If srcBmp.Width < srcBmp.Height Then
                scaleMax = 2000 / srcBmp.Width
            Else
                scaleMax = 2000 / srcBmp.Height
            End If

            Dim w As Integer = CInt(srcBmp.Width * scaleMax)
            Dim h As Integer = CInt(srcBmp.Height * scaleMax)
            Dim newImage As New Bitmap(srcBmp, w, h)
            srcBmp.Dispose()

            ' The resized bitmap goes through a temporary PNG because XImage.FromFile loads from a
            ' path. The temporary file is deleted after loading.
            Dim tmpFile As String = Path.GetTempFileName()
            newImage.Save(tmpFile, ImageFormat.Png)
            fimg = XImage.FromFile(tmpFile)
            My.Computer.FileSystem.DeleteFile(tmpFile)
            newImage.Dispose()
            GC.Collect()

            '保留原始大小,
            imgPage.Width = XUnit.FromPoint(fimg.PointWidth)
            imgPage.Height = XUnit.FromPoint(fimg.PointHeight)
        End If

        ' Draws the image on the single page and saves the document to the chosen path.
        Dim gra As XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(imgPage)
        gra.DrawImage(fimg, 0, 0)
        myDoc.Save(TextBox_ImgPDF.Text)
        fimg.Dispose()
        GC.Collect()

        MessageBox.Show("创建PDF文件成功", "成功")
    End Sub

    Private Sub 打开ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 打开ToolStripMenuItem.Click
        ' Opens the first selected list row's file from its path in column 2.
        If ListView_File.SelectedItems.Count() = 0 Then Exit Sub
        ' Opens the file with the application associated with its type; on Linux xdg-open finds it.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", """" & ListView_File.SelectedItems(0).SubItems(2).Text & """")
        Else
            System.Diagnostics.Process.Start(ListView_File.SelectedItems(0).SubItems(2).Text)
        End If
    End Sub
End Class
