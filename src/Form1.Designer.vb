<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意:  以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Year = New System.Windows.Forms.ComboBox()
        Me.Semester = New System.Windows.Forms.ComboBox()
        Me.Exam = New System.Windows.Forms.ComboBox()
        Me.Grade = New System.Windows.Forms.ComboBox()
        Me.Academic = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.UpFile = New System.Windows.Forms.Button()
        Me.group = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Account = New System.Windows.Forms.TextBox()
        Me.Pass = New System.Windows.Forms.TextBox()
        Me.ChooseFile = New System.Windows.Forms.Button()
        Me.CheckItem = New System.Windows.Forms.Label()
        Me.ending = New System.Windows.Forms.Button()
        Me.CheckFile = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Teacher = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("標楷體", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(72, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(549, 64)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "請上傳一個Word檔，此檔案包含試題卷及解答。  如果重覆上傳，會取代前次已上傳的檔案"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Year
        '
        Me.Year.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Year.FormattingEnabled = True
        Me.Year.Items.AddRange(New Object() {"96", "97", "98", "99", "100"})
        Me.Year.Location = New System.Drawing.Point(33, 126)
        Me.Year.Name = "Year"
        Me.Year.Size = New System.Drawing.Size(167, 28)
        Me.Year.TabIndex = 2
        Me.Year.Text = "請選擇年度"
        '
        'Semester
        '
        Me.Semester.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Semester.FormattingEnabled = True
        Me.Semester.Items.AddRange(New Object() {"01", "02"})
        Me.Semester.Location = New System.Drawing.Point(256, 126)
        Me.Semester.Name = "Semester"
        Me.Semester.Size = New System.Drawing.Size(167, 28)
        Me.Semester.TabIndex = 3
        Me.Semester.Text = "請選擇學期"
        '
        'Exam
        '
        Me.Exam.DisplayMember = "0"
        Me.Exam.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Exam.FormattingEnabled = True
        Me.Exam.Items.AddRange(New Object() {"開學考", "第一次期中考", "第二次期中考", "期末考", "補考", "教學進度表", "教學計畫書"})
        Me.Exam.Location = New System.Drawing.Point(482, 126)
        Me.Exam.Name = "Exam"
        Me.Exam.Size = New System.Drawing.Size(167, 28)
        Me.Exam.TabIndex = 4
        Me.Exam.Text = "請選擇考試別"
        Me.Exam.ValueMember = "1"
        '
        'Grade
        '
        Me.Grade.DisplayMember = "1"
        Me.Grade.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Grade.FormattingEnabled = True
        Me.Grade.Items.AddRange(New Object() {"高一", "高二", "高三"})
        Me.Grade.Location = New System.Drawing.Point(33, 179)
        Me.Grade.Name = "Grade"
        Me.Grade.Size = New System.Drawing.Size(167, 28)
        Me.Grade.TabIndex = 5
        Me.Grade.Text = "請選擇年級"
        '
        'Academic
        '
        Me.Academic.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Academic.FormattingEnabled = True
        Me.Academic.Items.AddRange(New Object() {"國文", "國文作文", "論孟選讀", "應用文", "國概", "英文", "英文文法", "英文作文", "數學", "數演", "物理", "化學", "歷史", "地理", "公民", "導讀", "生物", "地科", "國防", "健護", "體育", "電腦", "生活科技", "家政", "美術", "音樂", "生涯規劃", "生命教育"})
        Me.Academic.Location = New System.Drawing.Point(256, 179)
        Me.Academic.Name = "Academic"
        Me.Academic.Size = New System.Drawing.Size(167, 28)
        Me.Academic.TabIndex = 6
        Me.Academic.Text = "請選擇科目"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'UpFile
        '
        Me.UpFile.Location = New System.Drawing.Point(158, 437)
        Me.UpFile.Name = "UpFile"
        Me.UpFile.Size = New System.Drawing.Size(167, 35)
        Me.UpFile.TabIndex = 12
        Me.UpFile.Text = "上傳"
        Me.UpFile.UseVisualStyleBackColor = True
        '
        'group
        '
        Me.group.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.group.FormattingEnabled = True
        Me.group.Items.AddRange(New Object() {"不分類組", "社會組", "自然組", "體育班"})
        Me.group.Location = New System.Drawing.Point(482, 179)
        Me.group.Name = "group"
        Me.group.Size = New System.Drawing.Size(167, 28)
        Me.group.TabIndex = 7
        Me.group.Text = "請選擇類組"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("標楷體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 394)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 25)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "請輸入帳號"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("標楷體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(357, 394)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 25)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "請輸入密碼"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Account
        '
        Me.Account.Location = New System.Drawing.Point(158, 394)
        Me.Account.Name = "Account"
        Me.Account.Size = New System.Drawing.Size(167, 25)
        Me.Account.TabIndex = 15
        '
        'Pass
        '
        Me.Pass.Location = New System.Drawing.Point(482, 394)
        Me.Pass.Name = "Pass"
        Me.Pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Pass.Size = New System.Drawing.Size(167, 25)
        Me.Pass.TabIndex = 16
        '
        'ChooseFile
        '
        Me.ChooseFile.Location = New System.Drawing.Point(33, 232)
        Me.ChooseFile.Name = "ChooseFile"
        Me.ChooseFile.Size = New System.Drawing.Size(167, 35)
        Me.ChooseFile.TabIndex = 17
        Me.ChooseFile.Text = "請選擇檔案"
        Me.ChooseFile.UseVisualStyleBackColor = True
        '
        'CheckItem
        '
        Me.CheckItem.BackColor = System.Drawing.SystemColors.Info
        Me.CheckItem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CheckItem.ForeColor = System.Drawing.Color.Maroon
        Me.CheckItem.Location = New System.Drawing.Point(197, 290)
        Me.CheckItem.Name = "CheckItem"
        Me.CheckItem.Size = New System.Drawing.Size(452, 35)
        Me.CheckItem.TabIndex = 18
        Me.CheckItem.Text = "選項確認"
        Me.CheckItem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ending
        '
        Me.ending.Location = New System.Drawing.Point(357, 437)
        Me.ending.Name = "ending"
        Me.ending.Size = New System.Drawing.Size(167, 35)
        Me.ending.TabIndex = 20
        Me.ending.Text = "結束"
        Me.ending.UseVisualStyleBackColor = True
        '
        'CheckFile
        '
        Me.CheckFile.BackColor = System.Drawing.SystemColors.Info
        Me.CheckFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CheckFile.ForeColor = System.Drawing.Color.Maroon
        Me.CheckFile.Location = New System.Drawing.Point(197, 232)
        Me.CheckFile.Name = "CheckFile"
        Me.CheckFile.Size = New System.Drawing.Size(452, 35)
        Me.CheckFile.TabIndex = 21
        Me.CheckFile.Text = "請按左側按鈕選擇檔案"
        Me.CheckFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Info
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("標楷體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label4.Location = New System.Drawing.Point(33, 290)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(167, 35)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "選項確認："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("標楷體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.Location = New System.Drawing.Point(33, 347)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(292, 25)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "請輸入出題老師姓名"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Teacher
        '
        Me.Teacher.Location = New System.Drawing.Point(323, 347)
        Me.Teacher.Name = "Teacher"
        Me.Teacher.Size = New System.Drawing.Size(326, 25)
        Me.Teacher.TabIndex = 24
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.ClientSize = New System.Drawing.Size(687, 484)
        Me.Controls.Add(Me.Teacher)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ChooseFile)
        Me.Controls.Add(Me.CheckFile)
        Me.Controls.Add(Me.ending)
        Me.Controls.Add(Me.CheckItem)
        Me.Controls.Add(Me.Pass)
        Me.Controls.Add(Me.Account)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.group)
        Me.Controls.Add(Me.UpFile)
        Me.Controls.Add(Me.Academic)
        Me.Controls.Add(Me.Grade)
        Me.Controls.Add(Me.Exam)
        Me.Controls.Add(Me.Semester)
        Me.Controls.Add(Me.Year)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "示範中學檔案上傳系統"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Year As System.Windows.Forms.ComboBox
    Friend WithEvents Semester As System.Windows.Forms.ComboBox
    Friend WithEvents Exam As System.Windows.Forms.ComboBox
    Friend WithEvents Grade As System.Windows.Forms.ComboBox
    Friend WithEvents Academic As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents UpFile As System.Windows.Forms.Button
    Friend WithEvents group As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Account As System.Windows.Forms.TextBox
    Friend WithEvents Pass As System.Windows.Forms.TextBox
    Friend WithEvents ChooseFile As System.Windows.Forms.Button
    Friend WithEvents CheckItem As System.Windows.Forms.Label
    Friend WithEvents ending As System.Windows.Forms.Button
    Friend WithEvents CheckFile As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Teacher As System.Windows.Forms.TextBox

End Class
