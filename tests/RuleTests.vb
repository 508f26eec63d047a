Imports System.IO

''' <summary>The rules, branches and refusals that the jobs rest on.</summary>
Public Class RuleTests
    <Fact>
    Public Sub KeywordFileBesideTheProgramLoadsWhenNoPathIsStored()
        ' Fresh deletes both files, and Restart leaves the new keyword file in place. With no path
        ' stored, the keywords come from that file, and the tip box and CheckBox2 keep their
        ' no-settings defaults.
        Fresh()
        File.WriteAllText(DefaultKeywords, "丁" & vbCrLf & "戊", Gb)
        Dim main As Form1 = Restart()
        Assert.Equal({"丁", "戊"}, Keywords(main))
        Assert.True(main.GroupBox1.Visible)
        Assert.False(main.CheckBox2.Checked)
        main.SaveToolStripMenuItem.PerformClick()
        ' Saving and then restarting brings back the same list.
        Assert.Equal({"丁", "戊"}, Keywords(Restart()))
    End Sub

    <Fact>
    Public Sub RepeatedKeywordsAndDocumentsAreDropped()
        Dim main As Form1 = Fresh()
        Choose(Gb2312("词.txt", "甲", "乙", "甲"))
        main.Button1.PerformClick()
        Assert.Equal({"甲", "乙"}, Keywords(main))
        Dim a As String = Gb2312("a.txt", "x"), b As String = Gb2312("b.txt", "y"), c As String = Gb2312("c.txt", "z")
        Choose(a, b)
        main.Button3.PerformClick()
        Choose(b, c)
        main.Button3.PerformClick()
        ' b.txt is imported twice but appears once, so the rows keep first-seen order: a, b, c.
        Assert.Equal({a, b, c}, main.ListView1.Items.Cast(Of ListViewItem)().Select(Function(row) row.SubItems(1).Text))
    End Sub

    <Fact>
    Public Sub KeywordImportStopsAt251()
        Dim main As Form1 = Fresh()
        ' Lines 词1 to 词300 go in. Only the first 251 are kept, ending at 词251, and one box reports
        ' the overload.
        Choose(Gb2312("词.txt", Enumerable.Range(1, 300).Select(Function(i) "词" & i).ToArray()))
        main.Button1.PerformClick()
        Assert.Equal(251, main.CheckedListBox1.Items.Count)
        Assert.Equal("词251", Keywords(main).Last())
        Assert.Equal("导入的关键词超载了！！！只能显示文本前251个", Boxes.Single())
    End Sub

    <Fact>
    Public Sub SearchReportsALineOnceAndOnlyForCheckedKeywords()
        Dim main As Form1 = Fresh("关键词路径=" & Gb2312("词.txt", "苹果", "香蕉", "梨"))
        ' With 梨 unchecked, 只有梨 no longer matches.
        main.CheckedListBox1.SetItemChecked(2, False)
        Choose(Gb2312("a.txt", "苹果香蕉", "只有梨"), Gb2312("b.txt", "苹果香蕉"))
        main.Button3.PerformClick()
        For run As Integer = 1 To 2
            main.Button5.PerformClick()
            WaitFor(Function() main.Button5.Enabled)
            ' 苹果香蕉 matches two keywords and sits in both files, yet appears once. A second run
            ' gives the same single line rather than appending to it.
            Assert.Equal({"苹果香蕉"}, main.TextBox1.Lines)
        Next
    End Sub

    <Fact>
    Public Sub SearchIsRefusedWithoutKeywordOrDocument()
        Dim main As Form1 = Fresh()
        main.Button5.PerformClick()
        main.CheckedListBox1.Items.Add("甲", True)
        main.Button5.PerformClick()
        ' The first click has no keyword; the second has a checked keyword but no document. The
        ' boxes come in that order, and the buttons stay as they were.
        Assert.Equal({"缺少关键词，请选择关键词或者导入关键词", "请导入要搜索的文本文档，文档应为GB2312编码的"}, Boxes)
        Assert.True(main.Button5.Enabled)
        Assert.False(main.Button6.Enabled)
    End Sub

    <Fact>
    Public Sub AddKeywordRefusesEmptyAndRepeatedInput()
        Dim main As Form1 = Fresh()
        main.CheckedListBox1.Items.Add("甲")
        Dim add As Form2 = Global.关键词搜索程序.My.MyProject.Forms.Form2
        ' Form2 is shown modeless, so Answer only closes the message boxes it raises.
        add.Show()
        add.Button1.PerformClick()
        add.TextBox1.Text = "甲"
        add.Button1.PerformClick()
        Assert.Equal({"什么都没有填写。", "列表中已经有 甲 了，请重新输入。"}, Boxes)
        Assert.Equal({"甲"}, Keywords(main))
    End Sub

    <Fact>
    Public Sub EmptiedKeywordListBlanksTheStoredPath()
        For Each empty As Action(Of Form1) In {
                Sub(main As Form1)
                    ' Removing one keyword keeps the stored path; only removing the second one
                    ' blanks it.
                    main.CheckedListBox1.SelectedIndex = 0
                    main.delDqhToolStripMenuItem.PerformClick()
                    Assert.Contains("词.txt", Ini())
                    main.CheckedListBox1.SelectedIndex = 0
                    main.delDqhToolStripMenuItem.PerformClick()
                End Sub,
                Sub(main As Form1) main.delToolStripMenuItem.PerformClick(),
                Sub(main As Form1) main.ClsToolStripMenuItem.PerformClick()}
            ' Each case starts fresh from a two-keyword list, and after emptying it the file name
            ' must be gone from User.ini.
            empty(Fresh("关键词路径=" & Gb2312("词.txt", "甲", "乙")))
            Assert.DoesNotContain("词.txt", Ini())
        Next
    End Sub
End Class
