''' <summary>
''' Borderless note window that shows the text given through Kot and closes from its X label. The
''' user can drag it by the kotkot label and resize it from its edges. Kot must be set before the
''' form loads, because Sticky_Load copies it into the label only once. Moving and resizing both
''' release mouse capture and send WM_NCLBUTTONDOWN with a hit-test code, so the system runs its
''' usual caption drag or border resize.
''' </summary>
Public Class Sticky
    Dim _MyKot As String

    Public WriteOnly Property Kot As String
        Set(value As String)
            _MyKot = value
        End Set
    End Property

    Private Sub KotKot_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles kotkot.MouseDown
        Utils.ReleaseCapture()
        ' A non-client button-down on the caption, so dragging the label moves the borderless
        ' window.
        Utils.SendMessageW(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub Sticky_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Dim BorderWidth As Integer = 10
        ' The top band is 5 px and the bottom and sides are BorderWidth. Sticky_MouseMove uses the
        ' same bands, so change both together.
        If e.Y <= 5 Then
            ' Corners are tested before plain edges. With Width 300, a press at X 295 in the top
            ' band passes 295 >= 290 and starts HTTOPLEFT.
            If e.X <= BorderWidth Then
                StartResize(HTTOPRIGHT, 0)
            ElseIf e.X >= Me.Width - BorderWidth Then
                StartResize(HTTOPLEFT, 0)
            Else
                StartResize(HTTOP, 0)
            End If
        ElseIf e.Y >= Me.Height - BorderWidth Then
            If e.X <= BorderWidth Then
                StartResize(HTBOTTOMRIGHT, 0)
            ElseIf e.X >= Me.Width - BorderWidth Then
                StartResize(HTBOTTOMLEFT, 0)
            Else
                StartResize(HTBOTTOM, 0)
            End If
        Else
            ' With RightToLeftLayout a small e.X is the right edge on screen, so it maps to HTRIGHT,
            ' the right border.
            If e.X <= BorderWidth Then
                StartResize(HTRIGHT, 0)
            ElseIf e.X >= Me.Width - BorderWidth Then
                StartResize(HTLEFT, 0)
            End If
        End If
    End Sub


    ''' <summary>
    ''' ht is the hit-test code sent as wParam, and every caller passes 0 for lparam.
    ''' </summary>
    Private Sub StartResize(ByVal ht As Integer, ByVal lparam As Integer)
        Utils.ReleaseCapture()
        Utils.SendMessageW(Me.Handle, WM_NCLBUTTONDOWN, ht, lparam)
    End Sub


    Private Sub Sticky_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Dim BorderWidth As Integer = 10
        ' Resetting to Default first lets the cursor revert once the pointer leaves every band.
        ' The diagonal cursors follow the same mirrored corner mapping as Sticky_MouseDown.
        Me.Cursor = Cursors.Default
        If e.Y <= 5 Then
            If e.X <= BorderWidth Then
                Me.Cursor = Cursors.SizeNESW
            ElseIf e.X >= Me.Width - BorderWidth Then
                Me.Cursor = Cursors.SizeNWSE
            Else
                Me.Cursor = Cursors.SizeNS
            End If
        ElseIf e.Y >= Me.Height - BorderWidth Then
            If e.X <= BorderWidth Then
                Me.Cursor = Cursors.SizeNWSE
            ElseIf e.X >= Me.Width - BorderWidth Then
                Me.Cursor = Cursors.SizeNESW
            Else
                Me.Cursor = Cursors.SizeNS
            End If
        Else
            If e.X <= BorderWidth Then
                Me.Cursor = Cursors.SizeWE
            ElseIf e.X >= Me.Width - BorderWidth Then
                Me.Cursor = Cursors.SizeWE
            End If
        End If
    End Sub


    Private Sub X_Click(sender As Object, e As EventArgs) Handles X.Click
        Me.Close()
    End Sub

    Private Sub X_MouseEnter(sender As Object, e As EventArgs) Handles X.MouseEnter
        X.BackColor = Color.Red
        X.ForeColor = Color.White
    End Sub

    Private Sub X_MouseLeave(sender As Object, e As EventArgs) Handles X.MouseLeave
        X.BackColor = Color.Transparent
        X.ForeColor = Color.Black
    End Sub

    Private Sub Sticky_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        kotkot.Text = _MyKot
    End Sub

    Private Sub R_LinkClicked(sender As Object, e As System.Windows.Forms.LinkClickedEventArgs) Handles R.LinkClicked

        ' LinkText is the link as found in R's text, and Process.Start opens it with its default
        ' system handler.
        Process.Start(e.LinkText)
    End Sub

    Private Sub kotkot_MouseMove(sender As Object, e As MouseEventArgs) Handles kotkot.MouseMove
        ' SizeAll signals that dragging the label moves the window. Sticky_MouseMove resets the
        ' cursor once the pointer is back over the form.
        Me.Cursor = Cursors.SizeAll
    End Sub
End Class
