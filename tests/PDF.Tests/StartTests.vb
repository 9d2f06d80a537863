''' <summary>
''' Runs the program's entry point and checks that Form1 opens with three tabs in order.
''' </summary>
Public Class StartTests
    <Fact>
    Sub TheProgramOpensForm1WithItsThreeTabs()
        Dim tabs As String() = Nothing
        Dim timer As New Timer With {.Interval = 500}
        AddHandler timer.Tick,
            Sub()
                Dim main = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                ' The form may not be open yet at the first tick.
                If main Is Nothing Then Exit Sub
                timer.Stop()
                tabs = main.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text).ToArray()
                ' Closing the form ends the message loop, so the entry point returns.
                main.Close()
            End Sub
        timer.Start()
        ' Invoke blocks while the form is open; the timer ticks on that same message loop.
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        timer.Dispose()
        Assert.Equal({"PDF提取", "PDF合并", "图片存为PDF"}, tabs)
    End Sub
End Class
