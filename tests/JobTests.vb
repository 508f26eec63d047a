Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>One test for each job of the program, driven through its windows.</summary>
Public Class JobTests
    ''' <summary>
    ''' Fresh writes only these three [Config] lines, in UTF-8, and resets the My.Forms default
    ''' instances, so the window starts from just these settings. The asserts pin their effect: with
    ''' 显示卡=True the tip box GroupBox1 starts hidden, and with 标记出处=True CheckBox2 starts checked.
    ''' </summary>
    <Fact>
    Public Sub StartRestoresKeywordsTipBoxAndMarkSource()
        Dim list As String = Gb2312("词.txt", "甲", "乙")
        Dim main As Form1 = Fresh("关键词路径=" & list, "显示卡=True", "标记出处=True")
        Assert.Equal("关键词搜索工具", main.Text)
        Assert.Equal({"甲", "乙"}, Keywords(main))
        Assert.False(main.GroupBox1.Visible)
        Assert.True(main.CheckBox2.Checked)
    End Sub

    ''' <summary>
    ''' Choose only queues an answer, so it must come before the click that opens the file dialog;
    ''' the Answer timer then types the quoted path and presses the confirm button.
    ''' </summary>
    <Fact>
    Public Sub ImportKeywordsChecksEachLineAndStoresThePath()
        Dim main As Form1 = Fresh()
        Dim list As String = Gb2312("词.txt", "甲", "", "乙")
        Choose(list)
        main.Button1.PerformClick()
        ' Three lines go in and two keywords come out: the blank middle line is skipped, and both
        ' kept lines end up checked.
        Assert.Equal({"甲", "乙"}, Keywords(main))
        Assert.Equal(2, main.CheckedListBox1.CheckedItems.Count)
        ' The trailing spaces are part of the label text, so the strings must match exactly.
        Assert.Equal("2 个   ", main.ToolStripStatusLabel2.Text)
        Assert.Contains("关键词路径=" & list, Ini())
    End Sub

    <Fact>
    Public Sub AddKeywordAppendsToTheMainWindow()
        Dim main As Form1 = Fresh()
        ' Answer dequeues only for the top modal form, so this runs inside the Form2 that Button2
        ' opens. Closing Form2 here is what lets Button2's PerformClick return. TextBox1 is
        ' expected to be emptied after each add.
        Pending.Enqueue(Sub(dialog)
                            Dim add As Form2 = dialog
                            add.TextBox1.Text = "丙"
                            add.Button1.PerformClick()
                            Assert.Equal("", add.TextBox1.Text)
                            add.Close()
                        End Sub)
        main.Button2.PerformClick()
        Assert.Equal({"丙"}, Keywords(main))
        Assert.Equal("1 个   ", main.ToolStripStatusLabel2.Text)
    End Sub

    <Fact>
    Public Sub ImportDocumentsAddsOneRowPerFile()
        Dim main As Form1 = Fresh()
        Dim a As String = Gb2312("a.txt", "x"), b As String = Gb2312("b.txt", "y")
        Choose(a, b)
        main.Button3.PerformClick()
        Assert.Equal(2, main.ListView1.Items.Count)
        ' Each row holds the file name, the full path and a status that starts as 未进行. Row 1 is
        ' b.txt because rows follow the order in which the paths were given.
        Assert.Equal({"b.txt", b, "未进行"}, main.ListView1.Items(1).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
        Assert.Equal("2 个   ", main.ToolStripStatusLabel4.Text)
    End Sub

    <Fact>
    Public Sub SearchShowsEachMatchingLineOfEveryDocument()
        Dim main As Form1 = Fresh("关键词路径=" & Gb2312("词.txt", "苹果", "香蕉", "梨,桃"))
        Dim gone As String = Gb2312("c.txt", "苹果")
        Choose(Gb2312("a,1.txt", "我有苹果", "没有", "香蕉好吃"), gone, Gb2312("b.txt", "无关", "买香蕉", "只有梨"))
        main.Button3.PerformClick()
        ' The file is deleted after import but before the search, so its row stays while the file
        ' is gone; the single message box must name that path.
        File.Delete(gone)
        main.Button5.PerformClick()
        ' Button5 turning enabled again marks the end of the search, and WaitFor keeps pumping
        ' messages until then.
        WaitFor(Function() main.Button5.Enabled)
        ' Trace: 梨,桃 is one keyword that contains a comma, so 只有梨 does not match it. a,1.txt gives
        ' 我有苹果 and 香蕉好吃, and b.txt gives 买香蕉.
        Assert.Equal({"我有苹果", "香蕉好吃", "买香蕉"}, main.TextBox1.Lines)
        Assert.Contains(gone, Boxes.Single())
        Assert.All(main.ListView1.Items.Cast(Of ListViewItem)(), Sub(row) Assert.Equal("已完成", row.SubItems(2).Text))
        ' 3/3 counts the missing document as done too. 6 is the number of lines read: three from
        ' a,1.txt and three from b.txt.
        Assert.Equal("3/3 个   ", main.ToolStripStatusLabel4.Text)
        Assert.Equal("3 条 ", main.ToolStripStatusLabel6.Text)
        Assert.Equal("6 条数据 ", main.ToolStripStatusLabel8.Text)
        Assert.EndsWith(" 秒", main.ToolStripStatusLabel10.Text)
        Assert.False(main.Button6.Enabled)
    End Sub

    <Fact>
    Public Sub MarkSourceEndsEachLineWithItsDocumentAndIsStored()
        Dim main As Form1 = Fresh("关键词路径=" & Gb2312("词.txt", "苹果"))
        ' The line appears twice, yet only one result line is expected.
        Dim doc As String = Gb2312("a.txt", "我有苹果", "我有苹果")
        Choose(doc)
        main.Button3.PerformClick()
        main.CheckBox2.Checked = True
        ' Checking CheckBox2 writes the setting to User.ini at once, before any search runs.
        Assert.Contains("标记出处=True", Ini())
        main.Button5.PerformClick()
        WaitFor(Function() main.Button5.Enabled)
        Assert.Equal("我有苹果====>" & doc, main.TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Button6 is clicked straight after Button5 with no pumping in between. The first row should
    ''' show the cancel text, and the second should never start.
    ''' </summary>
    <Fact>
    Public Sub StopCancelsTheRunningRow()
        Dim main As Form1 = Fresh("关键词路径=" & Gb2312("词.txt", "苹果"))
        Choose(Gb2312("a.txt", "苹果"), Gb2312("b.txt", "苹果"))
        main.Button3.PerformClick()
        main.Button5.PerformClick()
        main.Button6.PerformClick()
        Assert.Equal("操作被取消....", main.ListView1.Items(0).SubItems(2).Text)
        Assert.Equal("未进行", main.ListView1.Items(1).SubItems(2).Text)
        Assert.True(main.Button5.Enabled)
        Assert.False(main.Button6.Enabled)
    End Sub

    ''' <summary>
    ''' Choose answers a save dialog here, with a target path in the test folder.
    ''' </summary>
    <Fact>
    Public Sub ExportWritesTheResultBox()
        Dim main As Form1 = Fresh()
        main.TextBox1.Text = "第一行" & vbCrLf & "第二行"
        Dim target As String = Path.Combine(Folder, "结果.txt")
        Choose(target)
        main.Button4.PerformClick()
        Assert.Equal(main.TextBox1.Text, File.ReadAllText(target))
        Assert.Contains("保存路径：" & target, Boxes.Single())
    End Sub

    <Fact>
    Public Sub KeywordListMenuSavesSelectsAndRemoves()
        Dim main As Form1 = Fresh()
        main.CheckedListBox1.Items.AddRange({"甲", "乙", "丙"})
        main.SaveToolStripMenuItem.PerformClick()
        ' The items were added directly, not imported. Saving joins them with CRLF, adds no final
        ' line break, and writes them beside the test assembly.
        Assert.Equal("甲" & vbCrLf & "乙" & vbCrLf & "丙", File.ReadAllText(DefaultKeywords))
        Assert.Contains("关键词路径=" & DefaultKeywords, Ini())
        main.qxToolStripMenuItem.PerformClick()
        Assert.Equal(3, main.CheckedListBox1.CheckedItems.Count)
        main.qbxToolStripMenuItem.PerformClick()
        Assert.Equal(0, main.CheckedListBox1.CheckedItems.Count)
        main.CheckedListBox1.SelectedIndex = 0
        ' This removes the selected item, 甲. Index 1 is then 丙, so deleting the checked items
        ' leaves only 乙.
        main.delDqhToolStripMenuItem.PerformClick()
        main.CheckedListBox1.SetItemChecked(1, True)
        main.delToolStripMenuItem.PerformClick()
        Assert.Equal({"乙"}, Keywords(main))
        main.ClsToolStripMenuItem.PerformClick()
        Assert.Empty(Keywords(main))
        main.OpenToolStripMenuItem.PerformClick()
        ' After clearing, Open is expected to show this error box.
        Assert.Equal("打开文件失败，请先保存文件再打开！", Boxes.Last())
    End Sub

    <Fact>
    Public Sub DocumentListMenuSelectsAndRemoves()
        Dim main As Form1 = Fresh()
        Choose(Gb2312("a.txt", "x"), Gb2312("b.txt", "y"), Gb2312("c.txt", "z"))
        main.Button3.PerformClick()
        ' Here rows are selected rather than checked; row.Text is the file name.
        main.QxToolStripMenuItem1.PerformClick()
        Assert.Equal(3, main.ListView1.SelectedItems.Count)
        main.QbxToolStripMenuItem1.PerformClick()
        Assert.Equal(0, main.ListView1.SelectedItems.Count)
        main.ListView1.Items(1).Selected = True
        main.delXzhToolStripMenuItem.PerformClick()
        Assert.Equal({"a.txt", "c.txt"}, main.ListView1.Items.Cast(Of ListViewItem)().Select(Function(row) row.Text))
        main.ClsLVToolStripMenuItem.PerformClick()
        Assert.Equal(0, main.ListView1.Items.Count)
    End Sub

    <Fact>
    Public Sub TipBoxHidesOnClickAndStaysHiddenWhenNotToShow()
        Dim main As Form1 = Fresh()
        Assert.True(main.GroupBox1.Visible)
        ' OnClick is protected, so reflection raises it to click GroupBox1 the way a user would.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.GroupBox1, {EventArgs.Empty})
        Assert.False(main.GroupBox1.Visible)
        main.CheckBox1.Checked = True
        ' Restart keeps User.ini, so the new window reads CheckBox1's stored setting and starts
        ' with the tip box hidden.
        Assert.False(Restart().GroupBox1.Visible)
    End Sub
End Class
