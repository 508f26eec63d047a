''' <summary>
''' Adds the keyword typed in TextBox1 to Form1's checked list after rejecting an empty entry or one
''' already in the list. It then selects the new item, clears the box for the next entry and shows
''' the updated item count in Form1's status bar.
''' </summary>
Public Class Form2

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.TabIndex = 0
        TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim MyCount As Integer
        ' An empty TextBox1 also compares equal to Nothing here, so a blank entry is refused.
        If TextBox1.Text = Nothing Then
            MessageBox.Show("什么都没有填写。", "提示")
            TextBox1.Focus()
            Exit Sub
        End If

        For MyCount = 0 To Form1.CheckedListBox1.Items.Count - 1
            If TextBox1.Text = Form1.CheckedListBox1.Items.Item(MyCount) Then
                MessageBox.Show("列表中已经有 " + TextBox1.Text + " 了，请重新输入。", "提示")
                TextBox1.Focus()
                TextBox1.SelectAll()
                Exit Sub
            End If
        Next
        '对关键词的非空及重复检测，完成

        Form1.CheckedListBox1.Items.Add(TextBox1.Text)
        Form1.CheckedListBox1.SelectedIndex = Form1.CheckedListBox1.Items.Count - 1
        TextBox1.Text = ""
        TextBox1.Focus()
        Form1.ToolStripStatusLabel2.Text = Form1.CheckedListBox1.Items.Count & " 个   "
    End Sub
End Class
