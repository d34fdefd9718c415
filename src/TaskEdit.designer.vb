<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaskEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskEdit))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Perut = New System.Windows.Forms.Label()
        Me.Koteret = New System.Windows.Forms.Label()
        Me.Pic = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Teur = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Prior = New System.Windows.Forms.ComboBox()
        Me.PriorWin = New System.Windows.Forms.Button()
        Me.Type = New System.Windows.Forms.ComboBox()
        Me.TypeWin = New System.Windows.Forms.Button()
        Me.Lbl = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.StartDate = New System.Windows.Forms.DateTimePicker()
        Me.EndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.File = New System.Windows.Forms.TextBox()
        Me.Link = New System.Windows.Forms.TextBox()
        Me.FileWin = New System.Windows.Forms.Button()
        Me.Remind = New System.Windows.Forms.CheckBox()
        Me.RemindBef = New System.Windows.Forms.CheckBox()
        Me.Days = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Ok = New System.Windows.Forms.Button()
        Me.Lvl = New System.Windows.Forms.Label()
        Me.Ud = New System.Windows.Forms.NumericUpDown()
        Me.Panel1.SuspendLayout()
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Days, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Perut)
        Me.Panel1.Controls.Add(Me.Koteret)
        Me.Panel1.Controls.Add(Me.Pic)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(405, 62)
        Me.Panel1.TabIndex = 0
        '
        'Perut
        '
        Me.Perut.Location = New System.Drawing.Point(16, 37)
        Me.Perut.Name = "Perut"
        Me.Perut.Size = New System.Drawing.Size(302, 13)
        Me.Perut.TabIndex = 2
        Me.Perut.Text = "עריכת פרטי המשימה"
        '
        'Koteret
        '
        Me.Koteret.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Koteret.Location = New System.Drawing.Point(147, 7)
        Me.Koteret.Name = "Koteret"
        Me.Koteret.Size = New System.Drawing.Size(179, 28)
        Me.Koteret.TabIndex = 1
        Me.Koteret.Text = "עריכת משימה"
        '
        'Pic
        '
        Me.Pic.Location = New System.Drawing.Point(349, 7)
        Me.Pic.Name = "Pic"
        Me.Pic.Size = New System.Drawing.Size(48, 48)
        Me.Pic.TabIndex = 0
        Me.Pic.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 93)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "תאור המשימה"
        '
        'Teur
        '
        Me.Teur.Location = New System.Drawing.Point(18, 111)
        Me.Teur.Name = "Teur"
        Me.Teur.Size = New System.Drawing.Size(371, 21)
        Me.Teur.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 155)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "דחיפות:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(227, 155)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "סוג המשימה"
        '
        'Prior
        '
        Me.Prior.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Prior.FormattingEnabled = True
        Me.Prior.Location = New System.Drawing.Point(18, 174)
        Me.Prior.Name = "Prior"
        Me.Prior.Size = New System.Drawing.Size(124, 21)
        Me.Prior.TabIndex = 5
        '
        'PriorWin
        '
        Me.PriorWin.Location = New System.Drawing.Point(150, 172)
        Me.PriorWin.Name = "PriorWin"
        Me.PriorWin.Size = New System.Drawing.Size(26, 23)
        Me.PriorWin.TabIndex = 6
        Me.PriorWin.Text = "..."
        Me.PriorWin.UseVisualStyleBackColor = True
        Me.PriorWin.UseWaitCursor = True
        '
        'Type
        '
        Me.Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Type.FormattingEnabled = True
        Me.Type.Location = New System.Drawing.Point(230, 172)
        Me.Type.Name = "Type"
        Me.Type.Size = New System.Drawing.Size(124, 21)
        Me.Type.TabIndex = 7
        '
        'TypeWin
        '
        Me.TypeWin.Location = New System.Drawing.Point(362, 172)
        Me.TypeWin.Name = "TypeWin"
        Me.TypeWin.Size = New System.Drawing.Size(26, 23)
        Me.TypeWin.TabIndex = 8
        Me.TypeWin.Text = "..."
        Me.TypeWin.UseVisualStyleBackColor = True
        Me.TypeWin.UseWaitCursor = True
        '
        'Lbl
        '
        Me.Lbl.AutoSize = True
        Me.Lbl.Location = New System.Drawing.Point(15, 220)
        Me.Lbl.Name = "Lbl"
        Me.Lbl.Size = New System.Drawing.Size(84, 13)
        Me.Lbl.TabIndex = 9
        Me.Lbl.Text = "תאריך התחלה"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(232, 220)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "תאריך סיום"
        '
        'StartDate
        '
        Me.StartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartDate.Location = New System.Drawing.Point(19, 236)
        Me.StartDate.Name = "StartDate"
        Me.StartDate.RightToLeftLayout = True
        Me.StartDate.Size = New System.Drawing.Size(124, 21)
        Me.StartDate.TabIndex = 11
        '
        'EndDate
        '
        Me.EndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.EndDate.Location = New System.Drawing.Point(230, 236)
        Me.EndDate.Name = "EndDate"
        Me.EndDate.RightToLeftLayout = True
        Me.EndDate.Size = New System.Drawing.Size(124, 21)
        Me.EndDate.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 274)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "קובץ מצורף"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 323)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "לינק"
        '
        'File
        '
        Me.File.Location = New System.Drawing.Point(17, 290)
        Me.File.Name = "File"
        Me.File.Size = New System.Drawing.Size(340, 21)
        Me.File.TabIndex = 15
        '
        'Link
        '
        Me.Link.Location = New System.Drawing.Point(17, 339)
        Me.Link.Name = "Link"
        Me.Link.Size = New System.Drawing.Size(371, 21)
        Me.Link.TabIndex = 16
        '
        'FileWin
        '
        Me.FileWin.Location = New System.Drawing.Point(363, 288)
        Me.FileWin.Name = "FileWin"
        Me.FileWin.Size = New System.Drawing.Size(26, 23)
        Me.FileWin.TabIndex = 17
        Me.FileWin.Text = "..."
        Me.FileWin.UseVisualStyleBackColor = True
        Me.FileWin.UseWaitCursor = True
        '
        'Remind
        '
        Me.Remind.AutoSize = True
        Me.Remind.Location = New System.Drawing.Point(19, 381)
        Me.Remind.Name = "Remind"
        Me.Remind.Size = New System.Drawing.Size(144, 17)
        Me.Remind.TabIndex = 18
        Me.Remind.Text = "תזכורת בתאריך הסיום"
        Me.Remind.UseVisualStyleBackColor = True
        '
        'RemindBef
        '
        Me.RemindBef.AutoSize = True
        Me.RemindBef.Location = New System.Drawing.Point(19, 410)
        Me.RemindBef.Name = "RemindBef"
        Me.RemindBef.Size = New System.Drawing.Size(182, 17)
        Me.RemindBef.TabIndex = 19
        Me.RemindBef.Text = "תזכורת לפני תאריך הסייום של"
        Me.RemindBef.UseVisualStyleBackColor = True
        '
        'Days
        '
        Me.Days.Location = New System.Drawing.Point(203, 407)
        Me.Days.Name = "Days"
        Me.Days.Size = New System.Drawing.Size(42, 21)
        Me.Days.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(251, 411)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "ימים"
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Image = My.Resources.Resources.cancel
        Me.Cancel.Location = New System.Drawing.Point(308, 451)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(89, 30)
        Me.Cancel.TabIndex = 23
        Me.Cancel.Text = "ביטול"
        Me.Cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'Ok
        '
        Me.Ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Ok.Image = My.Resources.Resources.button_accept
        Me.Ok.Location = New System.Drawing.Point(203, 451)
        Me.Ok.Margin = New System.Windows.Forms.Padding(0)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(89, 30)
        Me.Ok.TabIndex = 22
        Me.Ok.Text = "אישור"
        Me.Ok.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Ok.UseVisualStyleBackColor = True
        '
        'Lvl
        '
        Me.Lvl.AutoSize = True
        Me.Lvl.Location = New System.Drawing.Point(16, 458)
        Me.Lvl.Name = "Lvl"
        Me.Lvl.Size = New System.Drawing.Size(116, 13)
        Me.Lvl.TabIndex = 24
        Me.Lvl.Text = "מס. משימות להוספה"
        Me.Lvl.Visible = False
        '
        'Ud
        '
        Me.Ud.Location = New System.Drawing.Point(141, 454)
        Me.Ud.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Ud.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Ud.Name = "Ud"
        Me.Ud.Size = New System.Drawing.Size(32, 21)
        Me.Ud.TabIndex = 25
        Me.Ud.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Ud.Visible = False
        '
        'TaskEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(405, 489)
        Me.Controls.Add(Me.Ud)
        Me.Controls.Add(Me.Lvl)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Days)
        Me.Controls.Add(Me.RemindBef)
        Me.Controls.Add(Me.Remind)
        Me.Controls.Add(Me.FileWin)
        Me.Controls.Add(Me.Link)
        Me.Controls.Add(Me.File)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.EndDate)
        Me.Controls.Add(Me.StartDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Lbl)
        Me.Controls.Add(Me.TypeWin)
        Me.Controls.Add(Me.Type)
        Me.Controls.Add(Me.PriorWin)
        Me.Controls.Add(Me.Prior)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Teur)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TaskEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "משימות"
        Me.Panel1.ResumeLayout(False)
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Days, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Pic As System.Windows.Forms.PictureBox
    Friend WithEvents Perut As System.Windows.Forms.Label
    Friend WithEvents Koteret As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Teur As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Prior As System.Windows.Forms.ComboBox
    Friend WithEvents PriorWin As System.Windows.Forms.Button
    Friend WithEvents Type As System.Windows.Forms.ComboBox
    Friend WithEvents TypeWin As System.Windows.Forms.Button
    Friend WithEvents Lbl As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents EndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents File As System.Windows.Forms.TextBox
    Friend WithEvents Link As System.Windows.Forms.TextBox
    Friend WithEvents FileWin As System.Windows.Forms.Button
    Friend WithEvents Remind As System.Windows.Forms.CheckBox
    Friend WithEvents RemindBef As System.Windows.Forms.CheckBox
    Friend WithEvents Days As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Lvl As System.Windows.Forms.Label
    Friend WithEvents Ud As System.Windows.Forms.NumericUpDown
End Class
