''' <summary>
''' Checks the merge list and its right-click menu: files are added through the real open dialog,
''' rows are selected by index, menu items are clicked, and the list is read back as "number name"
''' strings.
''' </summary>
Public Class ListTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own folder.
    ''' </summary>
    Private ReadOnly dir As String = TempDir()

    ' Adds files to the merge list through the 添加 dialog, as a user does.
    Private Sub Add(f As Form1, ParamArray names As String())
        Dim files = names.Select(Function(n) Path.Combine(dir, n)).ToArray()
        For Each file In files
            ' Empty files are enough because the list only records names and paths.
            IO.File.WriteAllText(file, "")
        Next
        ' Several names are typed into the dialog at once, each quoted by Typing.
        Answering(AddressOf f.添加ToolStripMenuItem.PerformClick, Typing(Nothing, files))
    End Sub

    Private Function Listed(ParamArray names As String()) As Form1
        Dim f = Shown()
        f.TabControl1.SelectedIndex = 1
        Add(f, names)
        Return f
    End Function

    Private Shared Sub Pick(f As Form1, ParamArray rows As Integer())
        ' Clearing first leaves exactly the given rows selected; with no rows the selection is
        ' empty.
        f.ListView_File.SelectedItems.Clear()
        For Each i In rows
            f.ListView_File.Items(i).Selected = True
        Next
    End Sub

    Private Shared Function Rows(f As Form1) As String()
        ' Column 0 holds the row number and column 1 the file name.
        Return f.ListView_File.Items.Cast(Of ListViewItem)().Select(Function(r) r.Text & " " & r.SubItems(1).Text).ToArray()
    End Function

    ' Opens the right-click menu and returns the captions of its enabled items.
    Private Shared Function Enabled(f As Form1) As String
        ' Showing and closing the menu lets its items' Enabled states follow the current selection
        ' before they are read.
        f.ContextMenuStrip1.Show(f.ListView_File, Point.Empty)
        f.ContextMenuStrip1.Close()
        Return String.Join(" ", f.ContextMenuStrip1.Items.OfType(Of ToolStripMenuItem)().Where(Function(i) i.Enabled).Select(Function(i) i.Text))
    End Function

    <Fact>
    Sub AddSortsByTheFirstNumberThenAppendsOrInsertsAfterTheSelectedRow()
        Using f = Listed("p10.pdf", "q2.pdf", "cover.png", "p2.pdf")
            ' Rows are ordered by the first number in the name: p2 and q2 share 2, p10 has 10, and
            ' cover.png has no number and goes last.
            Assert.Equal({"1 p2.pdf", "2 q2.pdf", "3 p10.pdf", "4 cover.png"}, Rows(f))

            Pick(f)
            ' With nothing selected, p7.jpg is appended at the end, not sorted in among the rows
            ' already listed.
            Add(f, "p7.jpg")
            Pick(f, 0)
            ' With row 0 selected, the new batch is sorted to p4, p5 and inserted after it, and
            ' later rows are renumbered.
            Add(f, "p5.pdf", "p4.pdf")
            Assert.Equal({"1 p2.pdf", "2 p4.pdf", "3 p5.pdf", "4 q2.pdf", "5 p10.pdf", "6 cover.png", "7 p7.jpg"}, Rows(f))
        End Using
    End Sub

    <Fact>
    Sub RemoveDropsTheSelectedRowsAndRenumbers()
        Using f = Listed("p1.pdf", "p2.pdf", "p3.pdf", "p4.pdf")
            ' Rows 0 and 2 (p1 and p3) are removed and the rest renumbered from 1.
            Pick(f, 0, 2)
            f.移除ToolStripMenuItem.PerformClick()
            Assert.Equal({"1 p2.pdf", "2 p4.pdf"}, Rows(f))
        End Using
    End Sub

    <Fact>
    Sub MoveUpAndDownSwapTheSelectedRowWithItsNeighbour()
        Using f = Listed("p1.pdf", "p2.pdf", "p3.pdf")
            Pick(f, 1)
            f.上移ToolStripMenuItem.PerformClick()
            Assert.Equal({"1 p2.pdf", "2 p1.pdf", "3 p3.pdf"}, Rows(f))

            ' The selection followed p2 to row 0, so moving down puts it back at row 1.
            f.下移ToolStripMenuItem.PerformClick()
            Assert.Equal({"1 p1.pdf", "2 p2.pdf", "3 p3.pdf"}, Rows(f))
            Assert.True(f.ListView_File.Items(1).Selected)
        End Using
    End Sub

    <Fact>
    Sub MenuEnablesWhatTheSelectionAllows()
        Using f = Shown()
            f.TabControl1.SelectedIndex = 1
            Assert.Equal("添加", Enabled(f))
            Add(f, "p1.pdf", "p2.pdf", "p3.pdf")
            Pick(f)
            Assert.Equal("添加 清空", Enabled(f))
            Pick(f, 0)
            ' On the first row 上移 is disabled and the add item is shown as 插入.
            Assert.Equal("插入 移除 下移 清空 打开", Enabled(f))
            Pick(f, 2)
            ' On the last row 下移 is disabled instead.
            Assert.Equal("插入 移除 上移 清空 打开", Enabled(f))
        End Using
    End Sub

    <Fact>
    Sub ClearEmptiesTheListAndRestoresTheAddCaption()
        Using f = Listed("p1.pdf", "p2.pdf")
            ' A row is selected after adding, so the add item reads 插入.
            Assert.StartsWith("插入", Enabled(f))
            f.清空ToolStripMenuItem.PerformClick()
            Assert.Empty(f.ListView_File.Items)
            Assert.Equal("添加", f.添加ToolStripMenuItem.Text)
        End Using
    End Sub

    <Fact>
    Sub OpenHandsTheSelectedFileToXdgOpen()
        Dim bin = Directory.CreateDirectory(Path.Combine(dir, "bin")).FullName
        Dim got = Path.Combine(bin, "got")
        ' The fake xdg-open writes its first argument to the file got, so the test sees which path
        ' the form passed.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), $"#!/bin/sh{vbLf}echo ""$1"" > ""{got}""{vbLf}")
        Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        ' Putting bin first on PATH makes the fake script be found before any real xdg-open.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
        Try
            ' a b.png has no number, so it sorts last; its space checks that the path reaches the
            ' script as one argument.
            Using f = Listed("p1.pdf", "a b.png")
                f.打开ToolStripMenuItem.PerformClick()
                Dim waited = Stopwatch.StartNew()
                ' The script runs in a separate process, so got is polled for up to ten seconds.
                While Not File.Exists(got) AndAlso waited.Elapsed.TotalSeconds < 10
                    Threading.Thread.Sleep(100)
                End While
                Assert.Equal(Path.Combine(dir, "a b.png"), File.ReadAllText(got).Trim())
            End Using
        Finally
            ' PATH is restored even when an assertion fails.
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub
End Class
