<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TypesForm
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Perut = New System.Windows.Forms.Label()
        Me.Koteret = New System.Windows.Forms.Label()
        Me.Lst = New System.Windows.Forms.ListView()
        Me.ColName = New System.Windows.Forms.ColumnHeader()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt = New System.Windows.Forms.TextBox()
        Me.AddBt = New System.Windows.Forms.Button()
        Me.RenBt = New System.Windows.Forms.Button()
        Me.DelBt = New System.Windows.Forms.Button()
        Me.ColBt = New System.Windows.Forms.Button()
        Me.ColorOn = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Place = New System.Windows.Forms.ComboBox()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Ok = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Perut)
        Me.Panel1.Controls.Add(Me.Koteret)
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
        Me.Perut.Size = New System.Drawing.Size(373, 13)
        Me.Perut.TabIndex = 1
        Me.Perut.Text = "הוספה, שינוי שם, מחיקה וצבע של ערכי הטבלה"
        '
        'Koteret
        '
        Me.Koteret.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Koteret.Location = New System.Drawing.Point(16, 7)
        Me.Koteret.Name = "Koteret"
        Me.Koteret.Size = New System.Drawing.Size(373, 28)
        Me.Koteret.TabIndex = 0
        Me.Koteret.Text = "טבלת דחיפויות"
        '
        'Lst
        '
        Me.Lst.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColName})
        Me.Lst.FullRowSelect = True
        Me.Lst.HideSelection = False
        Me.Lst.Location = New System.Drawing.Point(18, 75)
        Me.Lst.MultiSelect = False
        Me.Lst.Name = "Lst"
        Me.Lst.RightToLeftLayout = True
        Me.Lst.Size = New System.Drawing.Size(200, 250)
        Me.Lst.TabIndex = 1
        Me.Lst.UseCompatibleStateImageBehavior = False
        Me.Lst.View = System.Windows.Forms.View.Details
        '
        'ColName
        '
        Me.ColName.Text = "ערך"
        Me.ColName.Width = 180
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(232, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "שם הערך:"
        '
        'Txt
        '
        Me.Txt.Location = New System.Drawing.Point(232, 93)
        Me.Txt.Name = "Txt"
        Me.Txt.Size = New System.Drawing.Size(156, 21)
        Me.Txt.TabIndex = 3
        '
        'AddBt
        '
        Me.AddBt.Location = New System.Drawing.Point(232, 125)
        Me.AddBt.Name = "AddBt"
        Me.AddBt.Size = New System.Drawing.Size(75, 25)
        Me.AddBt.TabIndex = 4
        Me.AddBt.Text = "הוסף"
        Me.AddBt.UseVisualStyleBackColor = True
        '
        'RenBt
        '
        Me.RenBt.Location = New System.Drawing.Point(313, 125)
        Me.RenBt.Name = "RenBt"
        Me.RenBt.Size = New System.Drawing.Size(75, 25)
        Me.RenBt.TabIndex = 5
        Me.RenBt.Text = "שנה שם"
        Me.RenBt.UseVisualStyleBackColor = True
        '
        'DelBt
        '
        Me.DelBt.Location = New System.Drawing.Point(232, 156)
        Me.DelBt.Name = "DelBt"
        Me.DelBt.Size = New System.Drawing.Size(75, 25)
        Me.DelBt.TabIndex = 6
        Me.DelBt.Text = "מחק"
        Me.DelBt.UseVisualStyleBackColor = True
        '
        'ColBt
        '
        Me.ColBt.Location = New System.Drawing.Point(313, 156)
        Me.ColBt.Name = "ColBt"
        Me.ColBt.Size = New System.Drawing.Size(75, 25)
        Me.ColBt.TabIndex = 7
        Me.ColBt.Text = "צבע..."
        Me.ColBt.UseVisualStyleBackColor = True
        '
        'ColorOn
        '
        Me.ColorOn.AutoSize = True
        Me.ColorOn.Location = New System.Drawing.Point(232, 200)
        Me.ColorOn.Name = "ColorOn"
        Me.ColorOn.Size = New System.Drawing.Size(150, 17)
        Me.ColorOn.TabIndex = 8
        Me.ColorOn.Text = "צביעת המשימות לפי הטבלה"
        Me.ColorOn.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(232, 228)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "מיקום הצבע:"
        '
        'Place
        '
        Me.Place.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Place.FormattingEnabled = True
        Me.Place.Items.AddRange(New Object() {"עמודת הטבלה", "עמודת התאור", "כל השורה"})
        Me.Place.Location = New System.Drawing.Point(232, 246)
        Me.Place.Name = "Place"
        Me.Place.Size = New System.Drawing.Size(156, 21)
        Me.Place.TabIndex = 10
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Image = My.Resources.Resources.cancel
        Me.Cancel.Location = New System.Drawing.Point(308, 340)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(89, 30)
        Me.Cancel.TabIndex = 12
        Me.Cancel.Text = "ביטול"
        Me.Cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'Ok
        '
        Me.Ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Ok.Image = My.Resources.Resources.button_accept
        Me.Ok.Location = New System.Drawing.Point(203, 340)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(89, 30)
        Me.Ok.TabIndex = 11
        Me.Ok.Text = "אישור"
        Me.Ok.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Ok.UseVisualStyleBackColor = True
        '
        'TypesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(405, 380)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Place)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ColorOn)
        Me.Controls.Add(Me.ColBt)
        Me.Controls.Add(Me.DelBt)
        Me.Controls.Add(Me.RenBt)
        Me.Controls.Add(Me.AddBt)
        Me.Controls.Add(Me.Txt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lst)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TypesForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "טבלאות"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Perut As System.Windows.Forms.Label
    Friend WithEvents Koteret As System.Windows.Forms.Label
    Friend WithEvents Lst As System.Windows.Forms.ListView
    Friend WithEvents ColName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt As System.Windows.Forms.TextBox
    Friend WithEvents AddBt As System.Windows.Forms.Button
    Friend WithEvents RenBt As System.Windows.Forms.Button
    Friend WithEvents DelBt As System.Windows.Forms.Button
    Friend WithEvents ColBt As System.Windows.Forms.Button
    Friend WithEvents ColorOn As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Place As System.Windows.Forms.ComboBox
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
