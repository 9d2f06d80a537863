Imports System.Drawing.Imaging
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives Form1 as a user does and makes the input files.
Friend Module Ui
    ' Runs act. Each message box it opens is recorded and closed; each other modal window is handed
    ' to the next answer. Returns the texts of the message boxes.
    Function Answering(act As Action, ParamArray answers As Action(Of Form)()) As List(Of String)
        Dim texts As New List(Of String)
        Dim answered As Integer = 0
        Dim seen As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso Not seen.Contains(x)).ToList()
                    seen.Add(f)
                    Dim msg = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                    If msg IsNot Nothing Then
                        texts.Add(msg.GetValue(f))
                        f.Close()
                    Else
                        answered += 1
                        answers(answered - 1)(f)
                    End If
                Next
            End Sub
        timer.Start()
        Try
            act()
        Finally
            timer.Dispose()
        End Try
        Assert.Equal(answers.Length, answered)
        Return texts
    End Function

    Function Descendants(c As Control) As IEnumerable(Of Control)
        Return {c}.Concat(c.Controls.Cast(Of Control)().SelectMany(AddressOf Descendants))
    End Function

    ' Answers a file dialog: records the name it offers, types the files' names and presses Open or Save.
    Function Typing(offered As List(Of String), ParamArray files As String()) As Action(Of Form)
        Return Sub(dialog)
                   Dim name = Descendants(dialog).OfType(Of ComboBox)().Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                   offered?.Add(name.Text)
                   name.Text = If(files.Length = 1, files(0), String.Join(" ", files.Select(Function(x) """" & x & """")))
                   Descendants(dialog).OfType(Of Button)().Single(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    ' Answers a folder dialog: records the folder it starts in, picks dir and presses OK.
    Function Picking(started As List(Of String), dir As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim owner As FolderBrowserDialog = dialog.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog)
                   started.Add(owner.SelectedPath)
                   owner.SelectedPath = dir
                   Descendants(dialog).OfType(Of Button)().Single(Function(b) b.Text = "OK").PerformClick()
               End Sub
    End Function

    Function Shown() As Form1
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    Function TempDir() As String
        Dim d = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' A PDF with one page per width, each 200 points high.
    Function MakePdf(file As String, ParamArray widths As Integer()) As String
        Using doc As New PdfDocument
            For Each w In widths
                Dim p = doc.AddPage()
                p.Width = w
                p.Height = 200
            Next
            doc.Save(file)
        End Using
        Return file
    End Function

    ' An image of w x h pixels, saved at 96 dpi: 4 pixels make 3 points.
    Function MakeImage(file As String, w As Integer, h As Integer, Optional format As ImageFormat = Nothing) As String
        Using bmp As New Bitmap(w, h)
            bmp.Save(file, If(format, ImageFormat.Png))
        End Using
        Return file
    End Function

    Function PageSizes(file As String) As String()
        Using doc = PdfReader.Open(file, PdfDocumentOpenMode.Import)
            Return doc.Pages.Cast(Of PdfPage)().Select(Function(p) $"{p.Width.Point:0}x{p.Height.Point:0}").ToArray()
        End Using
    End Function
End Module
