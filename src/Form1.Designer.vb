<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button_Exract = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown_b = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_a = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RichTextBox_Exract = New System.Windows.Forms.RichTextBox()
        Me.TextBox_DstDir = New System.Windows.Forms.TextBox()
        Me.Label_DstDir = New System.Windows.Forms.Label()
        Me.TextBox_SrcPDF = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button_Merge = New System.Windows.Forms.Button()
        Me.ListView_File = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.添加ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.移除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.上移ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.下移ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.清空ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox_MergeFile = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.RadioButton_A5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_A2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_A1 = New System.Windows.Forms.RadioButton()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.RadioButton_Auto = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Src = New System.Windows.Forms.RadioButton()
        Me.RadioButton_A3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_A4 = New System.Windows.Forms.RadioButton()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TextBox_ImgPDF = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox_Img = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.打开ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.NumericUpDown_b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(168, 26)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(870, 554)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Button_Exract)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.NumericUpDown_b)
        Me.TabPage1.Controls.Add(Me.NumericUpDown_a)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.RichTextBox_Exract)
        Me.TabPage1.Controls.Add(Me.TextBox_DstDir)
        Me.TabPage1.Controls.Add(Me.Label_DstDir)
        Me.TabPage1.Controls.Add(Me.TextBox_SrcPDF)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(5)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(5)
        Me.TabPage1.Size = New System.Drawing.Size(862, 520)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "PDF提取"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(780, 56)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 30)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "选择"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(779, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 30)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "选择"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button_Exract
        '
        Me.Button_Exract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Exract.Location = New System.Drawing.Point(779, 476)
        Me.Button_Exract.Name = "Button_Exract"
        Me.Button_Exract.Size = New System.Drawing.Size(75, 30)
        Me.Button_Exract.TabIndex = 9
        Me.Button_Exract.Text = "执行"
        Me.Button_Exract.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(250, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 21)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "-"
        '
        'NumericUpDown_b
        '
        Me.NumericUpDown_b.Location = New System.Drawing.Point(275, 102)
        Me.NumericUpDown_b.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_b.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_b.Name = "NumericUpDown_b"
        Me.NumericUpDown_b.Size = New System.Drawing.Size(120, 29)
        Me.NumericUpDown_b.TabIndex = 7
        Me.NumericUpDown_b.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        '
        'NumericUpDown_a
        '
        Me.NumericUpDown_a.Location = New System.Drawing.Point(120, 102)
        Me.NumericUpDown_a.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_a.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_a.Name = "NumericUpDown_a"
        Me.NumericUpDown_a.Size = New System.Drawing.Size(120, 29)
        Me.NumericUpDown_a.TabIndex = 6
        Me.NumericUpDown_a.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 21)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "提取文件范围"
        '
        'RichTextBox_Exract
        '
        Me.RichTextBox_Exract.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox_Exract.Location = New System.Drawing.Point(13, 144)
        Me.RichTextBox_Exract.Name = "RichTextBox_Exract"
        Me.RichTextBox_Exract.Size = New System.Drawing.Size(842, 323)
        Me.RichTextBox_Exract.TabIndex = 4
        Me.RichTextBox_Exract.Text = "1. 【源PDF文件】设置待提取页面的源PDF文件路径." & Global.Microsoft.VisualBasic.ChrW(10) & "2. 【提取文件目录】设置提取页面保存到的文件目录." & Global.Microsoft.VisualBasic.ChrW(10) &
            "3. 执行成功后, 会提取【提取文件范围】内设置的页面，每一页将单独保存为一个PDF文件，且每一页以页名命名。" & Global.Microsoft.VisualBasic.ChrW(10) &
            "4. 如果需要将提取的多页文件合并为一个PDF文件，请使用【PDF合并】选项卡的功能。"
        '
        'TextBox_DstDir
        '
        Me.TextBox_DstDir.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_DstDir.Location = New System.Drawing.Point(120, 56)
        Me.TextBox_DstDir.Name = "TextBox_DstDir"
        Me.TextBox_DstDir.Size = New System.Drawing.Size(653, 29)
        Me.TextBox_DstDir.TabIndex = 3
        '
        'Label_DstDir
        '
        Me.Label_DstDir.AutoSize = True
        Me.Label_DstDir.Location = New System.Drawing.Point(8, 59)
        Me.Label_DstDir.Name = "Label_DstDir"
        Me.Label_DstDir.Size = New System.Drawing.Size(106, 21)
        Me.Label_DstDir.TabIndex = 2
        Me.Label_DstDir.Text = "提取文件目录"
        '
        'TextBox_SrcPDF
        '
        Me.TextBox_SrcPDF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_SrcPDF.Location = New System.Drawing.Point(120, 11)
        Me.TextBox_SrcPDF.Name = "TextBox_SrcPDF"
        Me.TextBox_SrcPDF.Size = New System.Drawing.Size(653, 29)
        Me.TextBox_SrcPDF.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "源PDF文件"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button_Merge)
        Me.TabPage2.Controls.Add(Me.ListView_File)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.TextBox_MergeFile)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(5)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(5)
        Me.TabPage2.Size = New System.Drawing.Size(862, 520)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "PDF合并"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(116, 475)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(408, 21)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "可在文件列表框右键【添加/删除/上下移动】待合并文件"
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(779, 10)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 30)
        Me.Button3.TabIndex = 11
        Me.Button3.Text = "选择"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button_Merge
        '
        Me.Button_Merge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Merge.Location = New System.Drawing.Point(779, 476)
        Me.Button_Merge.Name = "Button_Merge"
        Me.Button_Merge.Size = New System.Drawing.Size(75, 30)
        Me.Button_Merge.TabIndex = 10
        Me.Button_Merge.Text = "执行"
        Me.Button_Merge.UseVisualStyleBackColor = True
        '
        'ListView_File
        '
        Me.ListView_File.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_File.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView_File.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_File.FullRowSelect = True
        Me.ListView_File.GridLines = True
        Me.ListView_File.HideSelection = False
        Me.ListView_File.Location = New System.Drawing.Point(120, 59)
        Me.ListView_File.Name = "ListView_File"
        Me.ListView_File.Size = New System.Drawing.Size(734, 406)
        Me.ListView_File.TabIndex = 5
        Me.ListView_File.UseCompatibleStateImageBehavior = False
        Me.ListView_File.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        Me.ColumnHeader1.Width = 45
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "文件名"
        Me.ColumnHeader2.Width = 130
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "路径"
        Me.ColumnHeader3.Width = 526
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.添加ToolStripMenuItem, Me.移除ToolStripMenuItem, Me.上移ToolStripMenuItem, Me.下移ToolStripMenuItem, Me.ToolStripMenuItem1, Me.清空ToolStripMenuItem, Me.打开ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(181, 188)
        '
        '添加ToolStripMenuItem
        '
        Me.添加ToolStripMenuItem.Name = "添加ToolStripMenuItem"
        Me.添加ToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.添加ToolStripMenuItem.Text = "添加"
        '
        '移除ToolStripMenuItem
        '
        Me.移除ToolStripMenuItem.Name = "移除ToolStripMenuItem"
        Me.移除ToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.移除ToolStripMenuItem.Text = "移除"
        '
        '上移ToolStripMenuItem
        '
        Me.上移ToolStripMenuItem.Name = "上移ToolStripMenuItem"
        Me.上移ToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.上移ToolStripMenuItem.Text = "上移"
        '
        '下移ToolStripMenuItem
        '
        Me.下移ToolStripMenuItem.Name = "下移ToolStripMenuItem"
        Me.下移ToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.下移ToolStripMenuItem.Text = "下移"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(177, 6)
        '
        '清空ToolStripMenuItem
        '
        Me.清空ToolStripMenuItem.Name = "清空ToolStripMenuItem"
        Me.清空ToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.清空ToolStripMenuItem.Text = "清空"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 21)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "合并文件列表"
        '
        'TextBox_MergeFile
        '
        Me.TextBox_MergeFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_MergeFile.Location = New System.Drawing.Point(120, 11)
        Me.TextBox_MergeFile.Name = "TextBox_MergeFile"
        Me.TextBox_MergeFile.Size = New System.Drawing.Size(653, 29)
        Me.TextBox_MergeFile.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 21)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "合并文件路径"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.RadioButton_A5)
        Me.TabPage3.Controls.Add(Me.RadioButton_A2)
        Me.TabPage3.Controls.Add(Me.RadioButton_A1)
        Me.TabPage3.Controls.Add(Me.Button6)
        Me.TabPage3.Controls.Add(Me.RichTextBox1)
        Me.TabPage3.Controls.Add(Me.RadioButton_Auto)
        Me.TabPage3.Controls.Add(Me.RadioButton_Src)
        Me.TabPage3.Controls.Add(Me.RadioButton_A3)
        Me.TabPage3.Controls.Add(Me.RadioButton_A4)
        Me.TabPage3.Controls.Add(Me.Button5)
        Me.TabPage3.Controls.Add(Me.TextBox_ImgPDF)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.TextBox_Img)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Location = New System.Drawing.Point(4, 30)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(862, 520)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "图片存为PDF"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'RadioButton_A5
        '
        Me.RadioButton_A5.AutoSize = True
        Me.RadioButton_A5.Location = New System.Drawing.Point(418, 107)
        Me.RadioButton_A5.Name = "RadioButton_A5"
        Me.RadioButton_A5.Size = New System.Drawing.Size(80, 25)
        Me.RadioButton_A5.TabIndex = 25
        Me.RadioButton_A5.Text = "A5页面"
        Me.RadioButton_A5.UseVisualStyleBackColor = True
        '
        'RadioButton_A2
        '
        Me.RadioButton_A2.AutoSize = True
        Me.RadioButton_A2.Location = New System.Drawing.Point(114, 107)
        Me.RadioButton_A2.Name = "RadioButton_A2"
        Me.RadioButton_A2.Size = New System.Drawing.Size(80, 25)
        Me.RadioButton_A2.TabIndex = 24
        Me.RadioButton_A2.Text = "A2页面"
        Me.RadioButton_A2.UseVisualStyleBackColor = True
        '
        'RadioButton_A1
        '
        Me.RadioButton_A1.AutoSize = True
        Me.RadioButton_A1.Location = New System.Drawing.Point(12, 107)
        Me.RadioButton_A1.Name = "RadioButton_A1"
        Me.RadioButton_A1.Size = New System.Drawing.Size(80, 25)
        Me.RadioButton_A1.TabIndex = 23
        Me.RadioButton_A1.Text = "A1页面"
        Me.RadioButton_A1.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button6.Location = New System.Drawing.Point(779, 476)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 30)
        Me.Button6.TabIndex = 22
        Me.Button6.Text = "执行"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 138)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(842, 323)
        Me.RichTextBox1.TabIndex = 21
        Me.RichTextBox1.Text = "有时我们需要将扫描件转换为PDF,这时这个功能就是执行这个操作。"
        '
        'RadioButton_Auto
        '
        Me.RadioButton_Auto.AutoSize = True
        Me.RadioButton_Auto.Checked = True
        Me.RadioButton_Auto.Location = New System.Drawing.Point(617, 107)
        Me.RadioButton_Auto.Name = "RadioButton_Auto"
        Me.RadioButton_Auto.Size = New System.Drawing.Size(108, 25)
        Me.RadioButton_Auto.TabIndex = 20
        Me.RadioButton_Auto.TabStop = True
        Me.RadioButton_Auto.Text = "原图自适应"
        Me.RadioButton_Auto.UseVisualStyleBackColor = True
        '
        'RadioButton_Src
        '
        Me.RadioButton_Src.AutoSize = True
        Me.RadioButton_Src.Location = New System.Drawing.Point(513, 107)
        Me.RadioButton_Src.Name = "RadioButton_Src"
        Me.RadioButton_Src.Size = New System.Drawing.Size(92, 25)
        Me.RadioButton_Src.TabIndex = 19
        Me.RadioButton_Src.Text = "原图大小"
        Me.RadioButton_Src.UseVisualStyleBackColor = True
        '
        'RadioButton_A3
        '
        Me.RadioButton_A3.AutoSize = True
        Me.RadioButton_A3.Location = New System.Drawing.Point(216, 107)
        Me.RadioButton_A3.Name = "RadioButton_A3"
        Me.RadioButton_A3.Size = New System.Drawing.Size(80, 25)
        Me.RadioButton_A3.TabIndex = 18
        Me.RadioButton_A3.Text = "A3页面"
        Me.RadioButton_A3.UseVisualStyleBackColor = True
        '
        'RadioButton_A4
        '
        Me.RadioButton_A4.AutoSize = True
        Me.RadioButton_A4.Location = New System.Drawing.Point(320, 107)
        Me.RadioButton_A4.Name = "RadioButton_A4"
        Me.RadioButton_A4.Size = New System.Drawing.Size(80, 25)
        Me.RadioButton_A4.TabIndex = 17
        Me.RadioButton_A4.Text = "A4页面"
        Me.RadioButton_A4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Location = New System.Drawing.Point(780, 55)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 30)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "选择"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TextBox_ImgPDF
        '
        Me.TextBox_ImgPDF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_ImgPDF.Location = New System.Drawing.Point(120, 55)
        Me.TextBox_ImgPDF.Name = "TextBox_ImgPDF"
        Me.TextBox_ImgPDF.Size = New System.Drawing.Size(653, 29)
        Me.TextBox_ImgPDF.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 21)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "创建PDF文件"
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Location = New System.Drawing.Point(779, 10)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 30)
        Me.Button4.TabIndex = 13
        Me.Button4.Text = "选择"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBox_Img
        '
        Me.TextBox_Img.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Img.Location = New System.Drawing.Point(120, 11)
        Me.TextBox_Img.Name = "TextBox_Img"
        Me.TextBox_Img.Size = New System.Drawing.Size(653, 29)
        Me.TextBox_Img.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 21)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "源图片文件"
        '
        '打开ToolStripMenuItem
        '
        Me.打开ToolStripMenuItem.Name = "打开ToolStripMenuItem"
        Me.打开ToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.打开ToolStripMenuItem.Text = "打开"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(870, 554)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PDF操作"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.NumericUpDown_b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Button_Exract As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents NumericUpDown_b As NumericUpDown
    Friend WithEvents NumericUpDown_a As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents RichTextBox_Exract As RichTextBox
    Friend WithEvents TextBox_DstDir As TextBox
    Friend WithEvents Label_DstDir As Label
    Friend WithEvents TextBox_SrcPDF As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox_MergeFile As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Button_Merge As Button
    Friend WithEvents ListView_File As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents Label5 As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 添加ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 移除ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 上移ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 下移ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents 清空ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Button4 As Button
    Friend WithEvents TextBox_Img As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents TextBox_ImgPDF As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Button6 As Button
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents RadioButton_Auto As RadioButton
    Friend WithEvents RadioButton_Src As RadioButton
    Friend WithEvents RadioButton_A3 As RadioButton
    Friend WithEvents RadioButton_A4 As RadioButton
    Friend WithEvents RadioButton_A5 As RadioButton
    Friend WithEvents RadioButton_A2 As RadioButton
    Friend WithEvents RadioButton_A1 As RadioButton
    Friend WithEvents 打开ToolStripMenuItem As ToolStripMenuItem
End Class
