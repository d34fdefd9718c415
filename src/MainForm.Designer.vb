<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.BranchMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddRoot = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddSub = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenameBranch = New System.Windows.Forms.ToolStripMenuItem()
        Me.DelBranch = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.DelTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.StickyTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Koteret = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Tv = New System.Windows.Forms.TreeView()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Lv = New System.Windows.Forms.ListView()
        Me.ColMark = New System.Windows.Forms.ColumnHeader()
        Me.ColTeur = New System.Windows.Forms.ColumnHeader()
        Me.ColType = New System.Windows.Forms.ColumnHeader()
        Me.ColStart = New System.Windows.Forms.ColumnHeader()
        Me.ColEnd = New System.Windows.Forms.ColumnHeader()
        Me.ColPrior = New System.Windows.Forms.ColumnHeader()
        Me.ColFile = New System.Windows.Forms.ColumnHeader()
        Me.ColLink = New System.Windows.Forms.ColumnHeader()
        Me.ColRemind = New System.Windows.Forms.ColumnHeader()
        Me.RText = New System.Windows.Forms.RichTextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Sikum = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BranchMenu, Me.TaskMenu, Me.SearchTask, Me.PrintNote, Me.HelpMenu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(884, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'BranchMenu
        '
        Me.BranchMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddRoot, Me.AddSub, Me.RenameBranch, Me.DelBranch})
        Me.BranchMenu.Name = "BranchMenu"
        Me.BranchMenu.Text = "ענפים"
        '
        'AddRoot
        '
        Me.AddRoot.Name = "AddRoot"
        Me.AddRoot.Text = "ענף ראשי חדש"
        '
        'AddSub
        '
        Me.AddSub.Name = "AddSub"
        Me.AddSub.Text = "תת ענף חדש"
        '
        'RenameBranch
        '
        Me.RenameBranch.Name = "RenameBranch"
        Me.RenameBranch.Text = "שינוי שם הענף"
        '
        'DelBranch
        '
        Me.DelBranch.Name = "DelBranch"
        Me.DelBranch.Text = "מחיקת הענף"
        '
        'TaskMenu
        '
        Me.TaskMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddTask, Me.EditTask, Me.DelTask, Me.StickyTask})
        Me.TaskMenu.Name = "TaskMenu"
        Me.TaskMenu.Text = "משימות"
        '
        'AddTask
        '
        Me.AddTask.Name = "AddTask"
        Me.AddTask.Text = "הוספת משימה"
        '
        'EditTask
        '
        Me.EditTask.Name = "EditTask"
        Me.EditTask.Text = "עריכת משימה"
        '
        'DelTask
        '
        Me.DelTask.Name = "DelTask"
        Me.DelTask.Text = "מחיקת משימה"
        '
        'StickyTask
        '
        Me.StickyTask.Name = "StickyTask"
        Me.StickyTask.Text = "דביקון למשימה (הצג / הסר)"
        '
        'SearchTask
        '
        Me.SearchTask.Name = "SearchTask"
        Me.SearchTask.Text = "חיפוש"
        '
        'PrintNote
        '
        Me.PrintNote.Name = "PrintNote"
        Me.PrintNote.Text = "הדפסת הערה"
        '
        'HelpMenu
        '
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Text = "עזרה"
        '
        'Koteret
        '
        Me.Koteret.Dock = System.Windows.Forms.DockStyle.Top
        Me.Koteret.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Koteret.Location = New System.Drawing.Point(0, 24)
        Me.Koteret.Name = "Koteret"
        Me.Koteret.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Koteret.Size = New System.Drawing.Size(884, 24)
        Me.Koteret.TabIndex = 1
        Me.Koteret.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 48)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Panel1.Controls.Add(Me.Tv)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(884, 491)
        Me.SplitContainer1.SplitterDistance = 220
        Me.SplitContainer1.TabIndex = 2
        '
        'Tv
        '
        Me.Tv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tv.HideSelection = False
        Me.Tv.LabelEdit = True
        Me.Tv.Location = New System.Drawing.Point(0, 0)
        Me.Tv.Name = "Tv"
        Me.Tv.RightToLeftLayout = True
        Me.Tv.Size = New System.Drawing.Size(220, 491)
        Me.Tv.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer2.Panel1.Controls.Add(Me.Lv)
        Me.SplitContainer2.Panel2.Controls.Add(Me.RText)
        Me.SplitContainer2.Size = New System.Drawing.Size(660, 491)
        Me.SplitContainer2.SplitterDistance = 300
        Me.SplitContainer2.TabIndex = 0
        '
        'Lv
        '
        Me.Lv.CheckBoxes = True
        Me.Lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColMark, Me.ColTeur, Me.ColType, Me.ColStart, Me.ColEnd, Me.ColPrior, Me.ColFile, Me.ColLink, Me.ColRemind})
        Me.Lv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lv.FullRowSelect = True
        Me.Lv.HideSelection = False
        Me.Lv.Location = New System.Drawing.Point(0, 0)
        Me.Lv.MultiSelect = False
        Me.Lv.Name = "Lv"
        Me.Lv.RightToLeftLayout = True
        Me.Lv.Size = New System.Drawing.Size(660, 300)
        Me.Lv.TabIndex = 0
        Me.Lv.UseCompatibleStateImageBehavior = False
        Me.Lv.View = System.Windows.Forms.View.Details
        '
        'ColMark
        '
        Me.ColMark.Text = "בוצע"
        Me.ColMark.Width = 45
        '
        'ColTeur
        '
        Me.ColTeur.Text = "תאור המשימה"
        Me.ColTeur.Width = 200
        '
        'ColType
        '
        Me.ColType.Text = "סוג"
        Me.ColType.Width = 90
        '
        'ColStart
        '
        Me.ColStart.Text = "תאריך התחלה"
        Me.ColStart.Width = 85
        '
        'ColEnd
        '
        Me.ColEnd.Text = "תאריך סיום"
        Me.ColEnd.Width = 85
        '
        'ColPrior
        '
        Me.ColPrior.Text = "דחיפות"
        Me.ColPrior.Width = 75
        '
        'ColFile
        '
        Me.ColFile.Text = "קובץ"
        Me.ColFile.Width = 90
        '
        'ColLink
        '
        Me.ColLink.Text = "לינק"
        Me.ColLink.Width = 90
        '
        'ColRemind
        '
        Me.ColRemind.Text = "תזכורת"
        Me.ColRemind.Width = 55
        '
        'RText
        '
        Me.RText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RText.Location = New System.Drawing.Point(0, 0)
        Me.RText.Name = "RText"
        Me.RText.Size = New System.Drawing.Size(660, 187)
        Me.RText.TabIndex = 0
        Me.RText.Text = ""
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sikum})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 539)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(884, 22)
        Me.StatusStrip1.TabIndex = 3
        '
        'Sikum
        '
        Me.Sikum.Name = "Sikum"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 561)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Koteret)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "מה לעשות - ניהול משימות"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents BranchMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddRoot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddSub As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameBranch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DelBranch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DelTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StickyTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Koteret As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Tv As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Lv As System.Windows.Forms.ListView
    Friend WithEvents ColMark As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColTeur As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColStart As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColEnd As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColPrior As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColLink As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColRemind As System.Windows.Forms.ColumnHeader
    Friend WithEvents RText As System.Windows.Forms.RichTextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Sikum As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
End Class
