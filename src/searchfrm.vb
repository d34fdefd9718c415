' Searches the tasks table for tasks whose text contains the typed string and lists each one with
' its tree branch path and node key from the main form's tree. Ok_Click fills the list in two
' passes: a SQL LIKE over task text, then a scan of the stored rich texts, where each match is
' added by its key through SetLvExtra. The running count cnt is the index of the next list row, so
' subitems attach to the right row. Double-clicking a result selects its branch in the tree, keeps
' the task text in MyPrm and closes the form.
Option Compare Text
Imports System.Data.SQLite
Public Class searchfrm
    Private _Myprm As String
    Public ReadOnly Property MyPrm As String
        Get
            Return _Myprm
        End Get
    End Property

    Private Sub searchfrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Found.Visible = False
        SrchTeur.Checked = True
        SrchMark.Checked = True
        ' The form starts collapsed just below Label6, which hides the result list until a search
        ' finds something.
        Me.Height = Label6.Bottom + 38
    End Sub

    ''' <summary>
    ''' Adds the task with key Ky as row cnt, but only if it exists and, when CurView is checked,
    ''' belongs to the selected tree node. The caller must pass cnt equal to the current row count.
    ''' </summary>
    Private Sub SetLvExtra(Ky As String, cnt As Integer)
        Dim Cmd As New SQLiteCommand(MyCon)
        Cmd.CommandText = "select * from [tasks] where [FixId] = @ky"
        Cmd.Parameters.AddWithValue("@ky", Ky)
        Dim DtRd As SQLiteDataReader = Cmd.ExecuteReader
        DtRd.Read()
        If DtRd.HasRows AndAlso (Not CurView.Checked OrElse DtRd("NodeId") = MainForm.Tv.SelectedNode.Name) Then
            If DtRd(1) IsNot Nothing Then
                Lv.Items.Add(DtRd("Text"))
                Dim fnd = MainForm.Tv.Nodes.Find(DtRd("NodeId"), True)
                ' A nonzero Length counts as True. Without a tree node the row keeps only its text
                ' column, and Lv_DoubleClick checks for that.
                If fnd.Length Then
                    Lv.Items(cnt).SubItems.Add(fnd(0).FullPath)
                    Lv.Items(cnt).SubItems.Add(fnd(0).Name)
                End If
            End If
        End If
        DtRd.Close()
        Cmd.Dispose()
    End Sub
    Private Sub Ok_Click(sender As Object, e As EventArgs) Handles Ok.Click
        Lv.Items.Clear()
        If Txt.Text = "" Then
            Beep()
            Exit Sub
        End If
        Dim cnt As Integer
        ' If both boxes are cleared, SrchTeur is checked again so that at least one source is
        ' searched.
        If SrchMark.Checked = False Then SrchTeur.Checked = True
        Dim Cmd As New SQLiteCommand(MyCon)
        Cmd.CommandText = "select * from [tasks] where [text] like @txt;"
        ' Wrapping the text in % makes LIKE match anywhere in the task text, so "abc" becomes
        ' "%abc%".
        Cmd.Parameters.AddWithValue("@txt", "%" & Txt.Text & "%")
        Dim DtRd As SQLiteDataReader = Cmd.ExecuteReader
        While SrchTeur.Checked AndAlso DtRd.Read
            If CurView.Checked Then
                If DtRd("NodeId") = MainForm.Tv.SelectedNode.Name Then
                    Lv.Items.Add(DtRd("Text"))
                    Dim fnd = MainForm.Tv.Nodes.Find(DtRd("NodeId"), True)
                    If fnd.Length Then
                        Lv.Items(cnt).SubItems.Add(fnd(0).FullPath)
                        Lv.Items(cnt).SubItems.Add(fnd(0).Name)
                    End If
                    ' cnt grows only when a row is added, so it stays equal to the list's row
                    ' count.
                    cnt += 1
                End If
            Else
                Lv.Items.Add(DtRd("Text"))
                Dim fnd = MainForm.Tv.Nodes.Find(DtRd("NodeId"), True)
                If fnd.Length Then
                    Lv.Items(cnt).SubItems.Add(fnd(0).FullPath)
                    Lv.Items(cnt).SubItems.Add(fnd(0).Name)
                End If
                cnt += 1
            End If
        End While
        DtRd.Close()
        ' The command is reused, so the @txt parameter is removed before the second query runs.
        Cmd.Parameters.Clear()
        Cmd.CommandText = "select * from [Rtext];"
        DtRd = Cmd.ExecuteReader
        Dim rt As New RichTextBox
        While SrchMark.Checked AndAlso DtRd.Read
            If DtRd.HasRows Then
                If Not DtRd(1) Is Nothing Then
                    ' The rich text is loaded by its key and turned into plain text by the hidden
                    ' RichTextBox.
                    rt.Rtf = LoadRtf(DtRd(0))
                    If rt.Text.Contains(Txt.Text) Then
                        SetLvExtra(DtRd(0), cnt)
                        ' SetLvExtra may add no row, so cnt is taken again from the list.
                        cnt = Lv.Items.Count
                    End If
                End If
            End If
        End While
        DtRd.Close()
        rt.Dispose()
        Cmd.Dispose()
        Found.Text = "נמצאו : " & cnt.ToString & " משימות"
        Found.Visible = True
        ' A nonzero count expands the form to show the result list.
        If cnt Then
            Me.Height = 405 + 40
        Else
            Me.Height = Label6.Bottom + 38
        End If
    End Sub

    Private Sub Txt_GotFocus(sender As Object, e As EventArgs) Handles Txt.GotFocus
        ' The keyboard switches to Hebrew while typing a search and back to English on leaving the
        ' box.
        ChangeInputLanguage("HE")
    End Sub
    Private Sub Txt_LostFocus(sender As Object, e As EventArgs) Handles Txt.LostFocus
        ChangeInputLanguage("EN")
    End Sub

    Private Sub Lv_DoubleClick(sender As Object, e As EventArgs) Handles Lv.DoubleClick
        ' A task whose branch is not in the tree has no node key to go to.
        If Lv.FocusedItem.SubItems.Count < 3 Then Exit Sub
        Dim s As String = Lv.FocusedItem.SubItems(2).Text
        Dim fnd = MainForm.Tv.Nodes.Find(s, True).First
        MainForm.Tv.SelectedNode = fnd
        ' MyPrm gives the caller the text of the chosen task once the form has closed.
        _Myprm = Lv.FocusedItem.SubItems(0).Text
        Me.Close()

    End Sub
End Class
