' Searches imported text documents, read as GB2312, for lines that contain any checked keyword,
' and shows each matching line text once in TextBox1. Keywords are loaded from a text file whose
' path is kept in User.ini. Documents sit in ListView1 with name, path and status columns.
' Starting a search joins the checked keywords and the listed paths into two vbNullChar-separated
' strings, which a worker thread splits again. The worker passes buffered results and per-document
' progress back through Me.Invoke to XianShiTxt and ShowLv, and the form's fields are shared
' between it and the UI thread.
Imports System.IO
Imports System.Threading
Public Class Form1

    ''' <summary>
    ''' Worker running SouSuo. A new one is created for each search, and it is aborted by Stop, by
    ''' closing the form, or by itself when it finishes.
    ''' </summary>
    Dim thThreadRead As Thread
    ''' <summary>
    ''' Checked keywords joined by vbNullChar. Button5 builds it and the worker splits it again.
    ''' </summary>
    Dim GuanJianCi As String
    ''' <summary>
    ''' Document paths joined by vbNullChar in ListView1 row order, so the worker's document index
    ''' is also the row ShowLv updates.
    ''' </summary>
    Dim TxtUrl As String
    ''' <summary>
    ''' Moment the worker started, from which ShowLv reports the elapsed seconds.
    ''' </summary>
    Dim iTime As Date
    ''' <summary>
    ''' Lines read across all documents in the current search. Button5 resets it before the worker
    ''' starts, and the worker increments it for every line, matching or not.
    ''' </summary>
    Dim iLineCount As Long = 0
    ''' <summary>
    ''' User.ini in the program's base directory, holding the keyword file path and the two checkbox
    ''' settings under the Config section.
    ''' </summary>
    Dim iniPath As String = AppDomain.CurrentDomain.SetupInformation.ApplicationBase + "User.ini"
    ''' <summary>
    ''' Line texts already reported in this run. A line found again, in the same document or another
    ''' one, is not shown twice.
    ''' </summary>
    Dim ReportedLines As New ArrayList
    ''' <summary>
    ''' Mirror of CheckBox2. When set, each reported line gets "====&gt;" followed by its document
    ''' path.
    ''' </summary>
    Dim iMarkSource As Boolean = False
#Region "搜索开始"
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

       
        ' Both joined strings are rebuilt from the current UI on every click, so keywords or
        ' documents edited between searches take effect.
        GuanJianCi = Nothing : TxtUrl = Nothing

        ' Every row is reset to the not-run status before a new search.
        For Each Lvi As ListViewItem In ListView1.Items
            Lvi.SubItems(2).Text = "未进行"
        Next


        ' Only checked keywords are used, and the first one gets no separator: checked "a" and "b"
        ' give "a" & vbNullChar & "b".
        For Each I In CheckedListBox1.CheckedItems
            If GuanJianCi = Nothing Then
                GuanJianCi = GuanJianCi & I.ToString
            Else
                GuanJianCi = GuanJianCi & vbNullChar & I.ToString
            End If
        Next
        For Each LVi As ListViewItem In ListView1.Items
            If TxtUrl = Nothing Then
                TxtUrl = LVi.SubItems(1).Text
            Else

                TxtUrl = TxtUrl & vbNullChar & LVi.SubItems(1).Text
            End If
        Next
        ' With no keyword or no document the handler returns before a thread is made; this also
        ' guarantees ListView1.Items(0) exists below.
        If GuanJianCi = Nothing Then MessageBox.Show("缺少关键词，请选择关键词或者导入关键词", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
        If TxtUrl = Nothing Then MessageBox.Show("请导入要搜索的文本文档，文档应为GB2312编码的", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
        thThreadRead = New Thread(New ThreadStart(AddressOf SouSuo))
        ' The first row is marked as searching, and ShowLv moves this marker down one row per
        ' finished document.
        ListView1.Items(0).SubItems(2).Text = "正在搜索..."
        ToolStripStatusLabel4.Text = "0/" & ListView1.Items.Count & " 个   "
        ToolStripStatusLabel6.Text = "-- 条 "
        ToolStripStatusLabel8.Text = "-- 条数据 "
        ToolStripStatusLabel10.Text = "-- 秒"
        ' Start stays disabled and Stop enabled until ShowLv handles the last row or Stop is
        ' clicked.
        Button5.Enabled = False
        Button6.Enabled = True
        TextBox1.Clear()
        iLineCount = 0

        ' Started last so the worker sees iLineCount at zero and an empty TextBox1.
        thThreadRead.Start()

    End Sub
    ''' <summary>
    ''' Runs on the worker thread: documents are read one by one in TxtUrl order, and each line is
    ''' tested against the keywords.
    ''' </summary>
    Private Sub SouSuo()
        Dim ix As Integer = 0
        ' Declared outside the Try so the Finally can dispose whichever reader is open.
        Dim sr As System.IO.StreamReader = Nothing
        ' Batch of reported lines joined by vbCrLf, handed to the UI when it grows past 5000
        ' characters and at the end of each document.
        Dim iText As String = ""
        iTime = Now
        ' Paths and keywords travel joined by vbNullChar, which neither a path nor a keyword holds.
        For Each item In TxtUrl.Split(vbNullChar)
            Try
                sr = New StreamReader(item, System.Text.Encoding.GetEncoding("GB2312"))
                Do While Not sr.EndOfStream
           
                    ' Keywords are tried in order, and the first one that yields a new report ends
                    ' the keyword loop, so a line holding several keywords is added once.
                    Dim strLine As String = sr.ReadLine
                    For Each strKeyword In GuanJianCi.Split(vbNullChar)
                        ' InStr returns the 1-based position of the keyword, or 0 when it is absent,
                        ' so the condition holds for any hit.
                        If InStr(strLine, strKeyword) Then
                            ' The raw line is recorded before any source mark is added, so the
                            ' same text from two documents counts as a duplicate.
                            If Not ReportedLines.Contains(strLine) Then
                                ReportedLines.Add(strLine)
                                If iMarkSource Then
                                    strLine = strLine & "====>" & item
                                End If
                                If iText = Nothing Then
                                    iText = strLine
                                Else

                                    iText = iText & vbCrLf & strLine
                                End If
                                ' Once the batch exceeds 5000 characters it goes to the UI and the
                                ' buffer restarts; a 4990-character batch plus a 20-character
                                ' line, for example, is flushed at 5012.
                                If iText.Length > 5000 Then
                                    ' ContextCallback serves here only as a one-argument delegate
                                    ' type. Invoke blocks the worker until XianShiTxt has appended
                                    ' the batch.
                                    Me.Invoke(New System.Threading.ContextCallback(AddressOf XianShiTxt), iText)
                                    iText = Nothing
                                End If
                                Exit For
                            End If

                        End If
                    Next
                    iLineCount = iLineCount + 1
                Loop
            Catch ex As Exception When Not TypeOf ex Is ThreadAbortException
                ' A document moved, deleted or locked since it was imported is reported and skipped.
                Me.Invoke(New MethodInvoker(Sub() MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)))
            Finally
                ' Also runs when Stop aborts the thread, so the document is not left open.
                If sr IsNot Nothing Then sr.Dispose() : sr.Close()
            End Try
            ' The rest of the batch is flushed after each document, including one whose reading
            ' failed partway, so the lines already matched still appear.
            If iText = Nothing Then
            Else
                Me.Invoke(New System.Threading.ContextCallback(AddressOf XianShiTxt), iText)
                iText = Nothing
            End If
            ' ShowLv receives the index of the document just processed, whether it was read fully
            ' or not.
            Me.Invoke(New System.Threading.ContextCallback(AddressOf ShowLv), ix)
            ix = ix + 1
        Next
        ' ReportedLines is emptied so the next search starts with no remembered lines, and the
        ' worker then ends by aborting its own thread.
        iText = Nothing
        ReportedLines.Clear()
        thThreadRead.Abort()
    End Sub

#End Region
#Region "显示搜索结果"
    ''' <summary>
    ''' Runs on the UI thread. With three rows, ix 0 and 1 move the searching marker to the next
    ''' row, while ix 2 completes the last row and re-enables Start. An ix beyond the last row
    ''' changes only the status labels.
    ''' </summary>
    Private Sub ShowLv(ByVal ix As Integer)
        If ix < ListView1.Items.Count - 1 Then
            ListView1.Items(ix).SubItems(2).Text = "已完成"
            ListView1.Items(ix + 1).SubItems(2).Text = "正在搜索..."
        ElseIf ix = ListView1.Items.Count - 1 Then
            ListView1.Items(ix).SubItems(2).Text = "已完成"
            Button5.Enabled = True
            Button6.Enabled = False
        End If

        ' Whole seconds since iTime.
        ToolStripStatusLabel10.Text = DateDiff("s", iTime, Now) & " 秒"
        ToolStripStatusLabel4.Text = ix + 1 & "/" & ListView1.Items.Count & " 个   "
        ' Each reported match is one line in TextBox1, so its line count is the number of results
        ' shown so far.
        ToolStripStatusLabel6.Text = TextBox1.Lines.Length & " 条 "
        ToolStripStatusLabel8.Text = iLineCount & " 条数据 "
    End Sub
    ''' <summary>
    ''' Appends one batch on the UI thread, putting vbCrLf in front only when the box already holds
    ''' text, so batches join with the same line-per-match layout as the lines inside a batch.
    ''' </summary>
    Private Sub XianShiTxt(ByVal sTxt As String)

        If TextBox1.Text = Nothing Then
            TextBox1.AppendText(sTxt)
        Else

            TextBox1.AppendText(vbCrLf & sTxt)
        End If
        sTxt = Nothing
        ToolStripStatusLabel6.Text = TextBox1.Lines.Length & " 条 "
        ToolStripStatusLabel8.Text = iLineCount & " 条数据 "

    End Sub
#End Region
    ''' <summary>
    ''' Ends a running search. The empty Catch absorbs the NullReferenceException raised when no
    ''' search has run and thThreadRead is still Nothing.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            thThreadRead.Abort()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Column order matters: elsewhere SubItems(1) is read as the document path and SubItems(2) as
    ''' the status.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListView1.View = View.Details   ''将ListView控件以列表的方式显示   
        ListView1.GridLines = True      ''显示网格线   
        ListView1.Columns.Clear()       ''先清空列头   
        ListView1.Columns.Add("文件名称", 150, HorizontalAlignment.Left)
        ListView1.Columns.Add("文件路径", 330, HorizontalAlignment.Left)
        ListView1.Columns.Add("状态", 100, HorizontalAlignment.Left)
        ListView1.Refresh()

        ' The keyword file comes from User.ini, or else 关键字.txt in the program directory. Any
        ' failure in reading or converting a setting is ignored, leaving the defaults.
        Try
            Dim curUrl As String = INI.GetINI("Config", "关键词路径", "", iniPath)
            If curUrl = Nothing Then
                curUrl = AppDomain.CurrentDomain.SetupInformation.ApplicationBase + "关键字.txt"
            End If
            importTxt(curUrl)
            ' The stored "True"/"False" string is converted to Boolean; True hides GroupBox1 at
            ' startup.
            If INI.GetINI("Config", "显示卡", "False", iniPath) Then GroupBox1.Visible = False
            ' Changing CheckBox2 here raises its CheckedChanged, which sets iMarkSource and writes
            ' the value back to User.ini.
            CheckBox2.Checked = INI.GetINI("Config", "标记出处", "False", iniPath)
        Catch

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form2.ShowDialog()
    End Sub
#Region "导入关键词"
    ''' <summary>
    ''' The chosen path is stored so the next start reloads the same keyword file.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "文本文件 (*.txt)|*.txt|所有文件 (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            importTxt(OpenFileDialog1.FileName)
            INI.WriteINI("Config", "关键词路径", OpenFileDialog1.FileName, iniPath)
        End If
    End Sub
    ''' <summary>
    ''' Replaces the keyword list with the non-blank lines of a GB2312 file, each added already
    ''' checked. Errors end the import silently, keeping whatever was added before the failure.
    ''' </summary>
    Private Sub importTxt(ByVal iprTxt As String)
        Try
            CheckedListBox1.Items.Clear() : GuanJianCi = Nothing
            Dim sr As New System.IO.StreamReader(iprTxt, System.Text.Encoding.GetEncoding("gb2312"))
            Do While Not sr.EndOfStream
                Dim strKeyword As String = sr.ReadLine
                ' A blank line would be an empty keyword, which every line holds.
                If strKeyword = Nothing Then Continue Do
                CheckedListBox1.Items.Add(strKeyword)
                CheckedListBox1.SetItemChecked(CheckedListBox1.Items.Count - 1, True)

                ' The check runs after each add, so reading stops at 251 items. Duplicates are
                ' removed only afterwards, which means they count toward that limit.
                If CheckedListBox1.Items.Count > 250 Then
                    MessageBox.Show("导入的关键词超载了！！！只能显示文本前251个", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Do
                End If

            Loop
            sr.Dispose()
            sr.Close()

            ' For each item, later equal items are removed, scanning from the end so each removal
            ' shifts no index still to be visited: ["a","b","a"] becomes ["a","b"].
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                For i2 As Integer = CheckedListBox1.Items.Count - 1 To i + 1 Step -1
                    If CheckedListBox1.Items.Item(i) = CheckedListBox1.Items.Item(i2) Then
                        CheckedListBox1.Items.RemoveAt(i2)
                    End If
                Next
            Next i
            ToolStripStatusLabel2.Text = CheckedListBox1.Items.Count & " 个   "
        Catch

        End Try
    End Sub
#End Region
#Region "导入文档"
    ''' <summary>
    ''' New documents are appended after the existing rows. Rows sharing a full path are then
    ''' collapsed, keeping the earliest, by the same backward scan used for keywords.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "文本文件 (*.txt)|*.txt|所有文件 (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TxtUrl = Nothing
            For Each File In OpenFileDialog1.FileNames
                Dim Lvi As New ListViewItem
                Lvi.Text = System.IO.Path.GetFileName(File)
                Lvi.SubItems.Add(File)
                Lvi.SubItems.Add("未进行")
                ListView1.Items.Add(Lvi)
            Next
            For i As Integer = 0 To ListView1.Items.Count - 1
                For i2 As Integer = ListView1.Items.Count - 1 To i + 1 Step -1
                    If ListView1.Items.Item(i).SubItems(1).Text = ListView1.Items.Item(i2).SubItems(1).Text Then
                        ListView1.Items.RemoveAt(i2)
                    End If
                Next
            Next i
            ToolStripStatusLabel4.Text = ListView1.Items.Count & " 个   "
        End If
    End Sub
#End Region
#Region "导出文本"
    ''' <summary>
    ''' Saves the results text, overwriting the chosen file once the overwrite prompt is accepted.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' "H" gives the hour without a leading zero, so the suggested name's length varies with
        ' the time of day.
        Dim strDate As String = Format(Now, "yyyyMMddHmmss")
        With SaveFileDialog1
            .DefaultExt = "txt"
            .FileName = strDate
            .Filter = "Text Documents (*.txt)|*.txt|All Files (*.*)|*.*"
            .FilterIndex = 1
            .OverwritePrompt = True
            .Title = "文件另存为"
        End With
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                Dim strPath As String
                strPath = SaveFileDialog1.FileName
                My.Computer.FileSystem.WriteAllText(strPath, TextBox1.Text, False)
                MsgBox("文本保存完成！" & vbCrLf & vbCrLf & "保存路径：" & strPath)
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If


    End Sub
#End Region
    Private Sub ToolStripStatusLabel8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel8.Click

    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' A right click shows the keyword menu only when the list has a selected item.
    ''' </summary>
    Private Sub CheckedListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckedListBox1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If CheckedListBox1.Items.Count > 0 And (CheckedListBox1.SelectedItems.Count <> 0) Then
                ContextMenuStrip1.Show(MousePosition) '在指定位置显示菜单（浮动菜单与鼠标最后按下位置关联）
            End If
        End If
    End Sub
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged

    End Sub



    ''' <summary>
    ''' Stops a search: the row still marked as searching is labelled cancelled, then the worker is
    ''' aborted.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        For Each Lvi As ListViewItem In ListView1.Items
            If Lvi.SubItems(2).Text = "正在搜索..." Then
                Lvi.SubItems(2).Text = "操作被取消...."
            End If
        Next
        Button5.Enabled = True
        Button6.Enabled = False
        thThreadRead.Abort()
        ' The worker is waited for, so it no longer writes to the list that is cleared here.
        thThreadRead.Join()
        ReportedLines.Clear()
    End Sub

    ''' <summary>
    ''' A right click shows the document menu only when a row is selected.
    ''' </summary>
    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ListView1.Items.Count > 0 And (ListView1.SelectedItems.Count <> 0) Then
                ContextMenuStrip2.Show(MousePosition) '在指定位置显示菜单（浮动菜单与鼠标最后按下位置关联）
            End If
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Passes the folder of the first selected document to Process.Start.
    ''' </summary>
    Private Sub OpenLocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLocationToolStripMenuItem.Click

        Dim str As String = Path.GetDirectoryName(ListView1.SelectedItems.Item(0).SubItems(1).Text)
        Process.Start(str)

    End Sub

    ''' <summary>
    ''' When the last keyword is removed, the stored keyword path is cleared, so the next start
    ''' falls back to 关键字.txt.
    ''' </summary>
    Private Sub delDqhToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delDqhToolStripMenuItem.Click
        CheckedListBox1.Items.Remove(CheckedListBox1.SelectedItem)
        ToolStripStatusLabel2.Text = CheckedListBox1.Items.Count & " 个   "
        If CheckedListBox1.Items.Count = 0 Then
            INI.WriteINI("Config", "关键词路径", "", iniPath)
        End If
    End Sub


    ''' <summary>
    ''' Removes checked keywords, walking from the end so RemoveAt does not shift indices not yet
    ''' visited. The label and the stored path are updated on each pass.
    ''' </summary>
    Private Sub delToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delToolStripMenuItem.Click


        For idc As Integer = CheckedListBox1.Items.Count - 1 To 0 Step -1
            If CheckedListBox1.GetItemChecked(idc) Then
                CheckedListBox1.Items.RemoveAt(idc)
            End If
            ToolStripStatusLabel2.Text = CheckedListBox1.Items.Count & " 个   "
            If CheckedListBox1.Items.Count = 0 Then
                INI.WriteINI("Config", "关键词路径", "", iniPath)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks every keyword; the next unchecks them all.
    ''' </summary>
    Private Sub qxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qxToolStripMenuItem.Click
        For idc As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(idc, True)
        Next
    End Sub

    Private Sub qbxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qbxToolStripMenuItem.Click

        For idc As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(idc, False)
        Next
    End Sub

    ''' <summary>
    ''' Removes the selected rows, walking backwards for the same index reason.
    ''' </summary>
    Private Sub delXzhToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delXzhToolStripMenuItem.Click
        For idc As Integer = ListView1.Items.Count - 1 To 0 Step -1
            If ListView1.Items.Item(idc).Selected Then
                ListView1.Items.RemoveAt(idc)
            End If
        Next
    End Sub

    Private Sub QxToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QxToolStripMenuItem1.Click
        For Each litem As ListViewItem In ListView1.Items
            litem.Selected = True
        Next
    End Sub

    Private Sub QbxToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QbxToolStripMenuItem1.Click
        For Each litem As ListViewItem In ListView1.Items
            litem.Selected = False
        Next
    End Sub

    ''' <summary>
    ''' Hides the group for this session only; CheckBox1 is what makes it stay hidden at startup.
    ''' </summary>
    Private Sub GroupBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Click
        GroupBox1.Visible = False
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Stored under 显示卡, which Form1_Load reads to decide whether GroupBox1 starts hidden.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Try
            INI.WriteINI("Config", "显示卡", CheckBox1.Checked, iniPath)
        Catch
            MessageBox.Show("写入配置文件出错！", "程序错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the stored keyword file path. When none is stored, Process.Start fails and the user is
    ''' told to save first.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Try
            Process.Start(INI.GetINI("Config", "关键词路径", "", iniPath))
        Catch ex As Exception
            MessageBox.Show("打开文件失败，请先保存文件再打开！", "无法打开", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Writes every keyword, checked or not, one per line, overwriting the stored keyword file.
    ''' When no path is stored, 关键字.txt in the program directory is used and recorded first.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Try
            Dim strTxt As String = ""
            Dim curUrl As String = INI.GetINI("Config", "关键词路径", "", iniPath)
            If curUrl = Nothing Then
                curUrl = AppDomain.CurrentDomain.SetupInformation.ApplicationBase + "关键字.txt"
                INI.WriteINI("Config", "关键词路径", curUrl, iniPath)
            End If
            For Each str As Object In CheckedListBox1.Items
                If strTxt = Nothing Then
                    strTxt = strTxt & str.ToString
                Else
                    strTxt = strTxt & vbCrLf & str.ToString
                End If
            Next
            My.Computer.FileSystem.WriteAllText(curUrl, strTxt, False)
            MessageBox.Show("已将更改保存到关键字文本文档!" & vbCrLf & vbCrLf & "文件路径：" & curUrl, "提示", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Catch
            MessageBox.Show("写入或者读取配置文件出错！", "程序错误", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the keywords and the stored path, so the next start loads 关键字.txt.
    ''' </summary>
    Private Sub ClsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClsToolStripMenuItem.Click
        CheckedListBox1.Items.Clear()
        INI.WriteINI("Config", "关键词路径", "", iniPath)
    End Sub

    Private Sub ClsLVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClsLVToolStripMenuItem.Click
        ListView1.Items.Clear()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' The worker reads iMarkSource on every match, so toggling it during a search changes only
        ' later matches.
        iMarkSource = CheckBox2.Checked
        ' Stored so Form1_Load restores the checkbox, and with it iMarkSource, on the next start.
        INI.WriteINI("Config", "标记出处", iMarkSource, iniPath)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
