<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sticky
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sticky))
        Me.Koteret = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.kotkot = New System.Windows.Forms.Label()
        Me.R = New System.Windows.Forms.RichTextBox()
        Me.X = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Koteret
        '
        Me.Koteret.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Koteret.Font = New System.Drawing.Font("Guttman Yad-Brush", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Koteret.ForeColor = System.Drawing.Color.Black
        Me.Koteret.Location = New System.Drawing.Point(2, 29)
        Me.Koteret.Name = "Koteret"
        Me.Koteret.Size = New System.Drawing.Size(194, 16)
        Me.Koteret.TabIndex = 2
        Me.Koteret.Text = "נושא הפקתה"
        Me.Koteret.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'kotkot
        '
        Me.kotkot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.kotkot.ForeColor = System.Drawing.Color.Black
        Me.kotkot.Location = New System.Drawing.Point(27, 4)
        Me.kotkot.Name = "kotkot"
        Me.kotkot.Size = New System.Drawing.Size(148, 16)
        Me.kotkot.TabIndex = 9
        '
        'R
        '
        Me.R.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.R.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.R.Location = New System.Drawing.Point(9, 67)
        Me.R.Name = "R"
        Me.R.ReadOnly = True
        Me.R.Size = New System.Drawing.Size(180, 146)
        Me.R.TabIndex = 3
        Me.R.TabStop = False
        Me.R.Text = ""
        '
        'X
        '
        Me.X.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.X.ForeColor = System.Drawing.Color.Black
        Me.X.Location = New System.Drawing.Point(178, 4)
        Me.X.Name = "X"
        Me.X.Size = New System.Drawing.Size(15, 16)
        Me.X.TabIndex = 10
        Me.X.Text = "X"
        '
        'Sticky
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(197, 226)
        Me.ControlBox = False
        Me.Controls.Add(Me.X)
        Me.Controls.Add(Me.kotkot)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.R)
        Me.Controls.Add(Me.Koteret)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sticky"
        Me.Opacity = 0.9R
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "דביקון"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Koteret As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents kotkot As Label
    Friend WithEvents R As RichTextBox
    Friend WithEvents X As Label
End Class
