''' <summary>
''' Shows a paged quick-help dialog. Pg holds the current page out of last pages. Loading the form
''' and each Prev or Next click call SetData, which redraws the title counter, the button states and
''' the page picture from Pg.
''' </summary>
Public Class Help
    ''' <summary>
    ''' last must match the pg resources handled in SetData's Select Case. A page beyond those cases
    ''' keeps showing the previous image.
    ''' </summary>
    Public last As Integer = 6
    Public Pg As Integer = 1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Help_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetData()
    End Sub

    Sub SetData()

        ' With Pg = 3 and last = 6, the title ends in (3/6).
        Kot.Text = "   מה לעשות ? - מסך עזרה מהיר (" & Pg.ToString & "/" & last.ToString & ")"
        ' The click handlers change Pg without checks, so Pg stays within 1 to last only because
        ' Next is disabled on the last page and Prev on page 1.
        If Pg = last Then
            NextBt.Enabled = False
        Else
            NextBt.Enabled = True
        End If

        If Pg = 1 Then
            PrevBt.Enabled = False
        Else
            PrevBt.Enabled = True
        End If

        ' Each page loads the resource named pg plus its number. Any other Pg value assigns
        ' nothing.
        Select Case Pg
            Case 1 : PicBox.Image = My.Resources.Resources.ResourceManager.GetObject("pg1")
            Case 2 : PicBox.Image = My.Resources.Resources.ResourceManager.GetObject("pg2")
            Case 3 : PicBox.Image = My.Resources.Resources.ResourceManager.GetObject("pg3")
            Case 4 : PicBox.Image = My.Resources.Resources.ResourceManager.GetObject("pg4")
            Case 5 : PicBox.Image = My.Resources.Resources.ResourceManager.GetObject("pg5")
            Case 6 : PicBox.Image = My.Resources.Resources.ResourceManager.GetObject("pg6")

        End Select
    End Sub

    Private Sub PrevBt_Click(sender As Object, e As EventArgs) Handles PrevBt.Click
        Pg = Pg - 1
        SetData()
    End Sub

    Private Sub NextBt_Click(sender As Object, e As EventArgs) Handles NextBt.Click
        Pg = Pg + 1
        SetData()
    End Sub

    Private Sub PicBox_GotFocus(sender As Object, e As EventArgs)
        Button1.Focus()
    End Sub
End Class
