<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class searchfrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(searchfrm))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt = New System.Windows.Forms.TextBox()
        Me.SrchTeur = New System.Windows.Forms.CheckBox()
        Me.SrchMark = New System.Windows.Forms.CheckBox()
        Me.CurView = New System.Windows.Forms.CheckBox()
        Me.Ok = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Found = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Lv = New System.Windows.Forms.ListView()
        Me.תאור = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(433, 56)
        Me.Panel1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(193, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(174, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "חיפוש משימה ע""פ תאור או הערה"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(238, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 25)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "מצא משימה"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(380, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "חפש את :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "חפש ב:"
        '
        'Txt
        '
        Me.Txt.ForeColor = System.Drawing.Color.Blue
        Me.Txt.Location = New System.Drawing.Point(88, 70)
        Me.Txt.Name = "Txt"
        Me.Txt.Size = New System.Drawing.Size(317, 21)
        Me.Txt.TabIndex = 6
        '
        'SrchTeur
        '
        Me.SrchTeur.AutoSize = True
        Me.SrchTeur.Location = New System.Drawing.Point(88, 113)
        Me.SrchTeur.Name = "SrchTeur"
        Me.SrchTeur.Size = New System.Drawing.Size(89, 17)
        Me.SrchTeur.TabIndex = 7
        Me.SrchTeur.Text = "שדה התאור"
        Me.SrchTeur.UseVisualStyleBackColor = True
        '
        'SrchMark
        '
        Me.SrchMark.AutoSize = True
        Me.SrchMark.Location = New System.Drawing.Point(199, 113)
        Me.SrchMark.Name = "SrchMark"
        Me.SrchMark.Size = New System.Drawing.Size(92, 17)
        Me.SrchMark.TabIndex = 8
        Me.SrchMark.Text = "שדה ההערה"
        Me.SrchMark.UseVisualStyleBackColor = True
        '
        'CurView
        '
        Me.CurView.AutoSize = True
        Me.CurView.Location = New System.Drawing.Point(88, 148)
        Me.CurView.Name = "CurView"
        Me.CurView.Size = New System.Drawing.Size(132, 17)
        Me.CurView.TabIndex = 9
        Me.CurView.Text = "חפש רק בענף הנוכחי"
        Me.CurView.UseVisualStyleBackColor = True
        '
        'Ok
        '
        Me.Ok.Image = CType(resources.GetObject("Ok.Image"), System.Drawing.Image)
        Me.Ok.Location = New System.Drawing.Point(233, 191)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(76, 33)
        Me.Ok.TabIndex = 10
        Me.Ok.Text = "חפש"
        Me.Ok.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Ok.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Image = CType(resources.GetObject("Cancel.Image"), System.Drawing.Image)
        Me.Cancel.Location = New System.Drawing.Point(329, 190)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(76, 33)
        Me.Cancel.TabIndex = 11
        Me.Cancel.Text = "סגור"
        Me.Cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'Found
        '
        Me.Found.Location = New System.Drawing.Point(24, 201)
        Me.Found.Name = "Found"
        Me.Found.Size = New System.Drawing.Size(138, 15)
        Me.Found.TabIndex = 12
        Me.Found.Text = "נמצאו 0 משימות"
        Me.Found.Visible = False
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(0, 180)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(433, 1)
        Me.Label5.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(0, 235)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(433, 1)
        Me.Label6.TabIndex = 14
        '
        'Lv
        '
        Me.Lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.תאור, Me.ColumnHeader1, Me.ColumnHeader2})
        Me.Lv.ForeColor = System.Drawing.Color.Blue
        Me.Lv.FullRowSelect = True
        Me.Lv.Location = New System.Drawing.Point(0, 252)
        Me.Lv.Name = "Lv"
        Me.Lv.RightToLeftLayout = True
        Me.Lv.Size = New System.Drawing.Size(433, 153)
        Me.Lv.TabIndex = 15
        Me.Lv.UseCompatibleStateImageBehavior = False
        Me.Lv.View = System.Windows.Forms.View.Details
        '
        'תאור
        '
        Me.תאור.Text = "תאור המשימה"
        Me.תאור.Width = 168
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "מיקום"
        Me.ColumnHeader1.Width = 259
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 0
        '
        'searchfrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(433, 407)
        Me.Controls.Add(Me.Lv)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Found)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.CurView)
        Me.Controls.Add(Me.SrchMark)
        Me.Controls.Add(Me.SrchTeur)
        Me.Controls.Add(Me.Txt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "searchfrm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "חיפוש משימה - מה לעשות"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt As System.Windows.Forms.TextBox
    Friend WithEvents SrchTeur As System.Windows.Forms.CheckBox
    Friend WithEvents SrchMark As System.Windows.Forms.CheckBox
    Friend WithEvents CurView As System.Windows.Forms.CheckBox
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Found As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Lv As System.Windows.Forms.ListView
    Friend WithEvents תאור As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
End Class
