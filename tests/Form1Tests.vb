Imports System.Net.Sockets

' Tests drive Form1 as a teacher does: controls found by name, buttons pressed, and each window
' that a press opens (the file dialog, a message box) answered by a timer on the form's own thread.
Public Class Form1Tests

    ' Caption and text of each message box that the form showed, in turn.
    Private ReadOnly Messages As New List(Of String)

    Private Shared Function ShownForm() As FileUp.Form1
        Dim form As New FileUp.Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Shared Sub Choose(form As Form, name As String, index As Integer)
        CType(form.Controls(name), ComboBox).SelectedIndex = index
    End Sub

    ' Types into the combo box's own text box, as a teacher does, without picking from its list.
    Private Shared Sub TypeIn(form As Form, name As String, text As String)
        Dim box = GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        CType(box.GetValue(form.Controls(name)), TextBox).Text = text
    End Sub

    ' 96 / 01 / 期末考 / 高一 / 國文 / 自然組
    Private Shared Sub ChooseAll(form As Form)
        Choose(form, "Year", 0)
        Choose(form, "Semester", 0)
        Choose(form, "Exam", 3)
        Choose(form, "Grade", 0)
        Choose(form, "Academic", 0)
        Choose(form, "group", 2)
    End Sub

    ' Presses the button; the file dialog that it opens is given fileName, or cancelled where that is Nothing.
    Private Sub Press(form As Form, button As String, Optional fileName As String = Nothing)
        ' Pressing a button that opens a modal dialog or a message box does not return until that
        ' window closes, so the answer has to come from a timer on the form's thread; 200 ms gives
        ' the window time to open.
        Dim answer As New Timer With {.Interval = 200}
        AddHandler answer.Tick,
            Sub()
                ' Any open window other than Form1 is taken to be one the press opened, and only
                ' one is answered per tick; the timer keeps ticking, so a message box shown after
                ' the file dialog closes is answered on a later tick.
                For Each open As Form In Application.OpenForms
                    If TypeOf open Is FileUp.Form1 Then Continue For
                    ' A message box is told apart from the file dialog by its private msgbox_text
                    ' field; GetField returns Nothing on the dialog's type.
                    Dim text = open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    If text IsNot Nothing Then
                        ' Recorded as "caption: text", the shape the assertions below compare
                        ' against.
                        Messages.Add(open.Text & ": " & CStr(text.GetValue(open)))
                        open.Close()
                    ElseIf fileName Is Nothing Then
                        open.Controls.OfType(Of Button).First(Function(b) b.Text = "Cancel").PerformClick()
                    Else
                        ' The exact-type and DropDown-style tests pick the file-name entry among
                        ' the dialog's combo boxes; a full path typed there and confirmed with
                        ' Open becomes the chosen file.
                        open.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                        open.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                    End If
                    Exit For
                Next
            End Sub
        ' Started before the click because PerformClick only returns once the click's handler, and
        ' any window it opened, is done; stopping it afterwards keeps it from answering windows
        ' later in the test.
        answer.Start()
        CType(form.Controls(button), Button).PerformClick()
        answer.Stop()
    End Sub

    ''' <summary>
    ''' Each file gets its own new random folder, so files of the same name never overwrite one
    ''' another and the form sees exactly the name given.
    ''' </summary>
    Private Shared Function TempFile(name As String, bytes As Byte()) As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim chosen = Path.Combine(folder, name)
        File.WriteAllBytes(chosen, bytes)
        Return chosen
    End Function

    <Fact>
    Public Sub EachChoiceShowsTheFirstMissingOneThenTheSummary()
        ' The hint names the first choice still missing: semester after Year alone, group after
        ' five choices, then a prompt for the file, and once a file is chosen the summary built
        ' from all six choices.
        Dim form = ShownForm()
        Choose(form, "Year", 0)
        Assert.Equal("請選擇學期", form.Controls("CheckItem").Text)
        Choose(form, "Semester", 0)
        Choose(form, "Exam", 3)
        Choose(form, "Grade", 0)
        Choose(form, "Academic", 0)
        Assert.Equal("請選擇類組", form.Controls("CheckItem").Text)
        Choose(form, "group", 2)
        Assert.Equal("請按左側按鈕選擇檔案", form.Controls("CheckItem").Text)
        Press(form, "ChooseFile", TempFile("paper.docx", {1}))
        Assert.Equal("96學年度第01學期期末考高一國文自然組", form.Controls("CheckItem").Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub ChosenFileShowsAndCancelClearsIt()
        Dim form = ShownForm()
        Dim paper = TempFile("paper.docx", {1})
        Press(form, "ChooseFile", paper)
        Assert.Equal(paper, form.Controls("CheckFile").Text)
        ' Cancelling the dialog resets the shown file to the prompt rather than keeping the
        ' earlier path.
        Press(form, "ChooseFile")
        Assert.Equal("請按左側按鈕選擇檔案", form.Controls("CheckFile").Text)
        form.Close()
    End Sub

    ' The school's FTP server: Debian's pyftpdlib on the port that App.config names, serving a new folder.
    Private Class FtpServer
        Implements IDisposable
        ''' <summary>
        ''' A fresh folder per server, so each test's assertions see only its own uploads.
        ''' </summary>
        Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Private ReadOnly Server As Process

        Public Sub New()
            Directory.CreateDirectory(Folder)
            ' The port, user and password must match what the form sends; -w gives the user write
            ' rights and -d serves the new folder.
            Server = Process.Start(New ProcessStartInfo("/usr/bin/python3",
                "-m pyftpdlib -i 127.0.0.1 -p 21021 -u academic -P CHANGE_ME_PASSWORD -w -d " & Folder) With {.UseShellExecute = False})
            ' Polls up to 100 times at 100 ms, about ten seconds, until the server accepts a
            ' connection; if it never does, the loop ends quietly and the upload assertions fail
            ' instead.
            For tries = 1 To 100
                Try
                    Using New TcpClient("127.0.0.1", 21021)
                    End Using
                    Exit For
                Catch ex As SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Waiting for exit frees the port before the next test starts its own server.
            Server.Kill()
            Server.WaitForExit()
        End Sub
    End Class

    ''' <summary>
    ''' The account always matches the server's user, so only the teacher's name and the password
    ''' can make an upload fail.
    ''' </summary>
    Private Sub Upload(form As Form, teacher As String, pass As String)
        form.Controls("Teacher").Text = teacher
        form.Controls("Account").Text = "academic"
        form.Controls("Pass").Text = pass
        Press(form, "UpFile")
    End Sub

    <Fact>
    Public Sub UploadSendsTheFileUnderItsBuiltName()
        Using server As New FtpServer
            Dim form = ShownForm()
            ChooseAll(form)
            Press(form, "ChooseFile", TempFile("paper.docx", {1, 2, 3}))
            Upload(form, "Wang", "CHANGE_ME_PASSWORD")
            ' Exactly one message means the upload showed no other box; the name keeps the chosen
            ' file's extension.
            Assert.Equal({"上傳成功: 960103_class1_2_國文_Wang.docx"}, Messages)
            Assert.Equal({1, 2, 3}, File.ReadAllBytes(Path.Combine(server.Folder, "960103_class1_2_國文_Wang.docx")))
            form.Close()
            ' The same exam, grade and group typed rather than picked give the same name.
            form = ShownForm()
            Choose(form, "Year", 0)
            Choose(form, "Semester", 0)
            Choose(form, "Academic", 0)
            TypeIn(form, "Exam", "期末考")
            TypeIn(form, "Grade", "高一")
            TypeIn(form, "group", "自然組")
            Press(form, "ChooseFile", TempFile("paper.docx", {4, 5}))
            Upload(form, "Wang", "CHANGE_ME_PASSWORD")
            ' Last is used because the first upload's message is still in the list.
            Assert.Equal("上傳成功: 960103_class1_2_國文_Wang.docx", Messages.Last())
            ' The same built name with new bytes shows the file on the server was replaced.
            Assert.Equal({4, 5}, File.ReadAllBytes(Path.Combine(server.Folder, "960103_class1_2_國文_Wang.docx")))
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordEmptyNameOrUnlistedExamUploadsNothing()
        Using server As New FtpServer
            Dim form = ShownForm()
            ChooseAll(form)
            Press(form, "ChooseFile", TempFile("paper.docx", {1}))
            ' Three failed attempts on one form, each of which must leave it ready for the next.
            Upload(form, "Wang", "wrong")
            Upload(form, "", "CHANGE_ME_PASSWORD")
            ' An exam typed in but not in the list counts as no exam chosen, and its message
            ' carries a different caption from the retry prompts.
            TypeIn(form, "Exam", "期中考")
            Upload(form, "Wang", "CHANGE_ME_PASSWORD")
            Assert.Equal({"請重新輸入: 密碼輸入錯誤", "請重新輸入: 請輸入出題老師姓名", "FileUp: 請選擇考試別"}, Messages)
            Assert.Empty(Directory.GetFiles(server.Folder))
            form.Close()
        End Using
    End Sub
End Class
