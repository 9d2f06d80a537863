Namespace My
    Partial Friend Class MyApplication
        '启动时打开主窗体
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PDF合并提取.Form1
        End Sub
    End Class
End Namespace
