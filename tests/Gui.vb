Imports System.IO
Imports System.Reflection

''' <summary>
''' Drives the program's own windows for the tests: the My.Forms default instances, User.ini
''' beside the test assembly, answers to the modal windows the program opens, and a message pump
''' with a time bound.
''' </summary>
Module Gui
    Public ReadOnly IniPath As String = AppDomain.CurrentDomain.SetupInformation.ApplicationBase + "User.ini"
    Public ReadOnly DefaultKeywords As String = AppDomain.CurrentDomain.SetupInformation.ApplicationBase + "关键字.txt"
    Public ReadOnly Gb As Text.Encoding = Text.Encoding.GetEncoding("GB2312")
    ''' <summary>What each message box said, in order.</summary>
    Public Boxes As New List(Of String)
    ''' <summary>What the next file dialogs or Form2 get, one action each.</summary>
    Public Pending As New Queue(Of Action(Of Form))
    ''' <summary>The folder the tests write their keyword files and documents in.</summary>
    Public ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
    Private Answerer As Timer
    Private Answered As Form

    ''' <summary>Starts from no settings but the given User.ini lines.</summary>
    Function Fresh(ParamArray iniLines As String()) As Form1
        File.Delete(IniPath) : File.Delete(DefaultKeywords)
        If iniLines.Length > 0 Then File.WriteAllText(IniPath, "[Config]" & vbLf & String.Join(vbLf, iniLines), Text.Encoding.UTF8)
        Return Restart()
    End Function

    ''' <summary>Closes the windows and starts the main window again, as a new start would.</summary>
    Function Restart() As Form1
        Global.关键词搜索程序.My.MyProject.Forms.Form1 = Nothing
        Global.关键词搜索程序.My.MyProject.Forms.Form2 = Nothing
        Boxes.Clear() : Pending.Clear()
        If Answerer IsNot Nothing Then Answerer.Dispose()
        Answerer = New Timer With {.Interval = 50}
        AddHandler Answerer.Tick, AddressOf Answer
        Answerer.Start()
        Dim main As Form1 = Global.关键词搜索程序.My.MyProject.Forms.Form1
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Writes a GB2312 text file in the test's folder and returns its path.</summary>
    Function Gb2312(name As String, ParamArray lines As String()) As String
        Dim file As String = Path.Combine(Folder, name)
        IO.File.WriteAllText(file, String.Join(vbCrLf, lines), Gb)
        Return file
    End Function

    ''' <summary>The next file dialog is given these paths and confirmed.</summary>
    Sub Choose(ParamArray paths As String())
        Pending.Enqueue(Sub(dialog)
                            dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text =
                                String.Join(" ", paths.Select(Function(p) """" & p & """"))
                            dialog.Controls.OfType(Of Button)().First(Function(b) b.Text <> "Cancel" AndAlso b.Text <> "Help").PerformClick()
                        End Sub)
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault()
        If top Is Nothing OrElse Not top.Modal OrElse top Is Answered Then Exit Sub
        Dim text As FieldInfo = top.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text IsNot Nothing Then
            Answered = top
            Boxes.Add(CStr(text.GetValue(top)))
            top.Close()
        ElseIf Pending.Count > 0 Then
            Pending.Dequeue()(top)
        End If
    End Sub

    ''' <summary>Pumps messages until the condition holds, failing after 20 seconds.</summary>
    Sub WaitFor(condition As Func(Of Boolean))
        Dim till As Date = Now.AddSeconds(20)
        Do Until condition()
            If Now > till Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Function Keywords(main As Form1) As String()
        Return main.CheckedListBox1.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray()
    End Function

    Function Ini() As String
        Return File.ReadAllText(IniPath)
    End Function
End Module
