Imports System.IO
Public Class Form1

    ''' <summary>
    ''' Full local path of the file chosen in the open dialog; it keeps its previous value when the
    ''' dialog is cancelled.
    ''' </summary>
    Private FileToUpload As String
    ''' <summary>
    ''' Remote file name: Checkevery builds its base, and UpFile_Click then appends the teacher and
    ''' the extension.
    ''' </summary>
    Private FtpFile As String
    ''' <summary>
    ''' Extension of the chosen file with its leading dot, such as ".docx", or empty if the path has
    ''' none.
    ''' </summary>
    Private FileKind As String

    ''' <summary>
    ''' Checks the selections in a fixed order and writes the prompt for the first one that fails
    ''' into CheckItem. If all pass, it writes a summary there and rebuilds FtpFile. UpFile_Click
    ''' reads CheckItem afterwards to decide whether to upload.
    ''' </summary>
    Sub Checkevery()

        If Year.Text = "請選擇年度" Then
            CheckItem.Text = "請選擇年度"
            Exit Sub
        End If
        If Semester.Text = "請選擇學期" Then
            CheckItem.Text = "請選擇學期"
            Exit Sub
        End If
        ' Exam, Grade and group must match one of their list items, so typed text that is not in
        ' the list fails. Year, Semester and Academic are only compared against their placeholder
        ' text.
        If Exam.Items.IndexOf(Exam.Text) < 0 Then
            CheckItem.Text = "請選擇考試別"
            Exit Sub
        End If

        If Grade.Items.IndexOf(Grade.Text) < 0 Then
            CheckItem.Text = "請選擇年級"
            Exit Sub
        End If
        If Academic.Text = "請選擇科目" Then
            CheckItem.Text = "請選擇科目"
            Exit Sub
        End If
        If group.Items.IndexOf(group.Text) < 0 Then
            CheckItem.Text = "請選擇類組"
            Exit Sub
        End If

        If CheckFile.Text = "請按左側按鈕選擇檔案" Then
            CheckItem.Text = "請按左側按鈕選擇檔案"
            Exit Sub
        End If

        CheckItem.Text = Year.Text & "學年度第" & Semester.Text & "學期" & Exam.Text & Grade.Text & Academic.Text & group.Text

        Dim ExamCode As String

        ' The exam index gets a "0" prefix, so index 2 gives "02". Only single-digit indexes give
        ' two characters.
        ExamCode = "0" & Exam.Items.IndexOf(Exam.Text)
        ' Example: year "110", semester "1", exam index 2, grade index 0, group index 3 and
        ' subject "Math" give "110102_class1_3_Math". The "+ 1" binds before "&", so the grade
        ' number starts at 1.
        FtpFile = Year.Text & Semester.Text & ExamCode & "_class" & Grade.Items.IndexOf(Grade.Text) + 1 & "_" & group.Items.IndexOf(group.Text) & "_" & Academic.Text


    End Sub

    Private Sub ChooseFile_Click(sender As System.Object, e As System.EventArgs) Handles ChooseFile.Click
        ' On cancel, only the label is reset, and Checkevery then reports the missing file.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileToUpload = OpenFileDialog1.FileName
            CheckFile.Text = FileToUpload
            FileKind = Path.GetExtension(FileToUpload)

        Else
            CheckFile.Text = "請按左側按鈕選擇檔案"
        End If
        Checkevery()
    End Sub
    Private Sub UpFile_Click(sender As System.Object, e As System.EventArgs) Handles UpFile.Click
        ' Any runtime error, including a cancelled upload dialog, jumps to EXCEPTION.
        On Error GoTo EXCEPTION
        Checkevery()
        Dim mfilename As String
        Dim mTeacher As String

        mTeacher = Teacher.Text
        Dim mAccount As String
        Dim mPass As String
        mAccount = Account.Text
        mPass = Pass.Text

        ' With teacher "T" and ".docx", the example name becomes "110102_class1_3_Math_T.docx".
        FtpFile = FtpFile & "_" & mTeacher & FileKind
        mfilename = "ftp://" & ConfigurationManager.AppSettings("FtpServer") & "/" & ToRemoteName(FtpFile)

        ' These checks read the status Checkevery just wrote. They mirror its prompts in the same
        ' order.
        If CheckItem.Text = "請選擇年度" Then
            MsgBox("請選擇年度")
            Exit Sub
        End If
        If CheckItem.Text = "請選擇學期" Then
            MsgBox("請選擇學期")
            Exit Sub
        End If
        If CheckItem.Text = "請選擇考試別" Then
            MsgBox("請選擇考試別")
            Exit Sub
        End If
        If CheckItem.Text = "請選擇年級" Then
            MsgBox("請選擇年級")
            Exit Sub
        End If
        If CheckItem.Text = "請選擇科目" Then
            MsgBox("請選擇科目")
            Exit Sub
        End If
        If CheckItem.Text = "請選擇類組" Then
            MsgBox("請選擇類組")
            Exit Sub
        End If


        If CheckItem.Text = "請按左側按鈕選擇檔案" Then
            MsgBox("請選擇檔案")
            Exit Sub
        End If

        ' The account and password must equal fixed values, and the same pair is sent as the FTP
        ' credentials.
        If mAccount <> "academic" Then
            MsgBox("帳號輸入錯誤", , "請重新輸入")
            Exit Sub
        End If

        If mPass <> "CHANGE_ME_PASSWORD" Then
            MsgBox("密碼輸入錯誤", , "請重新輸入")
            Exit Sub
        End If

        If mTeacher = "" Then
            MsgBox("請輸入出題老師姓名", , "請重新輸入")
            Exit Sub
        End If

        ' Because showUI is True, a progress dialog is shown, and cancelling it throws into the
        ' error handler.
        My.Computer.Network.UploadFile(FileToUpload, mfilename, mAccount, mPass,
                                 True, 30, FileIO.UICancelOption.ThrowException)

        MsgBox(FtpFile, , "上傳成功")

        Exit Sub
EXCEPTION:
        MsgBox("上傳失敗，請再試一次")
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Replaces characters invalid in file names with "_" and then percent-escapes the rest, so "a
    ''' b" becomes "a%20b" and non-ASCII text becomes UTF-8 escapes.
    ''' </summary>
    Private Shared Function ToRemoteName(name As String) As String
        For Each c As Char In Path.GetInvalidFileNameChars()
            name = name.Replace(c, "_"c)
        Next
        Return Uri.EscapeDataString(name)
    End Function

    Private Sub ending_Click(sender As System.Object, e As System.EventArgs) Handles ending.Click
        End
    End Sub

    ''' <summary>
    ''' Each selection change re-runs Checkevery, so the status label stays current.
    ''' </summary>
    Private Sub Year_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Year.SelectedIndexChanged
        Checkevery()
    End Sub

    Private Sub Semester_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Semester.SelectedIndexChanged
        Checkevery()
    End Sub

    Private Sub Exam_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Exam.SelectedIndexChanged
        Checkevery()
    End Sub

    Private Sub Grade_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Grade.SelectedIndexChanged
        Checkevery()
    End Sub

    Private Sub Academic_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Academic.SelectedIndexChanged
        Checkevery()
    End Sub

    Private Sub group_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles group.SelectedIndexChanged
        Checkevery()
    End Sub
End Class
