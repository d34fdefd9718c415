Option Compare Text
Imports System.Data.SQLite

Public Class MainForm

    ''' <summary>
    ''' FileIo sets it while it fills the tree, and MainForm around its own LoadTasks calls; the
    ''' handlers below do nothing while it is True.
    ''' </summary>
    Public Buzy As Boolean
    ''' <summary>
    ''' The database path without ".Db". OpenIt builds it from ProjName when no such file exists.
    ''' </summary>
    Public DbName As String = ""
    Public ProjName As String = "Gtd"
    ' The tag of the task whose note RText shows, "" for none.
    Dim NoteKey As String = ""
    ' The first character of the note that the next printed page shows.
    Dim FirstChar As Integer
    ''' <summary>
    ''' Set by Lv_MouseDown when a press is part of a double-click. Lv_ItemChecked reads and clears
    ''' it, so only the check change that follows that press is reversed.
    ''' </summary>
    Dim DblClick As Boolean

    ''' <summary>
    ''' The connection opens first. The tree must be filled before ShowTasks shows the selected
    ''' branch, and before OpenStickies and DueReminders look branches up by id in Tv.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OpenIt()
        LoadParams()
        Loadtree()
        ShowTasks()
        OpenStickies()
        Dim Due As String = DueReminders()
        If Due <> "" Then MsgBox(Due, MsgBoxStyle.Information, "תזכורות")
    End Sub

    ''' <summary>
    ''' The unsaved note is written before CloseIt, while the connection is still open.
    ''' </summary>
    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveNote()
        CloseIt()
    End Sub

#Region "ענפים"
    Private Sub Tv_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Tv.AfterSelect
        If Buzy Then Exit Sub
        ShowTasks()
    End Sub

    Private Sub AddRoot_Click(sender As Object, e As EventArgs) Handles AddRoot.Click
        AddBranch(Tv.Nodes)
    End Sub

    Private Sub AddSub_Click(sender As Object, e As EventArgs) Handles AddSub.Click
        If Tv.SelectedNode Is Nothing Then AddBranch(Tv.Nodes) Else AddBranch(Tv.SelectedNode.Nodes)
    End Sub

    ' A new branch gets the next free NodeId as its Name and is saved at once.
    Sub AddBranch(ByVal Nodes As TreeNodeCollection)
        ' MaxId walks the whole tree, not only Nodes, so ids stay unique across levels: with roots
        ' 1 and 2 and a child 3, a new sub-branch of any node gets 4.
        Dim n As TreeNode = Nodes.Add((MaxId(Tv.Nodes) + 1).ToString, "ענף חדש")
        n.Tag = "0"
        ' Saving before the label edit starts keeps the branch under its default text even if the
        ' edit is cancelled.
        savenodes(Tv.Nodes)
        Tv.SelectedNode = n
        n.BeginEdit()
    End Sub

    ''' <summary>
    ''' Takes the recursive maximum of the numeric Names. An empty collection leaves the function's
    ''' default 0, so the first branch of an empty tree is numbered 1. Every Name must convert with
    ''' CInt.
    ''' </summary>
    Function MaxId(ByVal Nodes As TreeNodeCollection) As Integer
        For Each n As TreeNode In Nodes
            MaxId = Math.Max(MaxId, Math.Max(CInt(n.Name), MaxId(n.Nodes)))
        Next
    End Function

    Private Sub RenameBranch_Click(sender As Object, e As EventArgs) Handles RenameBranch.Click
        If Tv.SelectedNode IsNot Nothing Then Tv.SelectedNode.BeginEdit()
    End Sub

    Private Sub Tv_AfterLabelEdit(sender As Object, e As NodeLabelEditEventArgs) Handles Tv.AfterLabelEdit
        ' A Nothing label means the text was left unchanged or the edit was cancelled. A blank
        ' label is refused, and the old text stays.
        If Buzy OrElse e.Label Is Nothing OrElse e.Label.Trim = "" Then
            e.CancelEdit = True
            Exit Sub
        End If
        ' In AfterLabelEdit the node still carries its old text, so the label is copied in before
        ' savenodes; otherwise the old name would be saved.
        e.Node.Text = e.Label
        savenodes(Tv.Nodes)
        ShowTasks()
    End Sub

    Private Sub DelBranch_Click(sender As Object, e As EventArgs) Handles DelBranch.Click
        If Tv.SelectedNode Is Nothing Then Exit Sub
        If MsgBox("למחוק את הענף """ & Tv.SelectedNode.Text & """ עם תתי הענפים, המשימות וההערות שלו?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "מחיקת ענף") = MsgBoxResult.Yes Then DeleteBranch(Tv.SelectedNode)
    End Sub

    Sub DeleteBranch(ByVal Node As TreeNode)
        ' Clearing NoteKey first stops the SaveNote inside ShowTasks from writing the deleted
        ' task's note back into Rtext.
        NoteKey = ""
        DeleteTasks(Node)
        Node.Remove()
        savenodes(Tv.Nodes)
        ShowTasks()
    End Sub

    ' Deletes the tasks of a branch and of its sub-branches, with their notes.
    Sub DeleteTasks(ByVal Node As TreeNode)
        ' Notes are keyed by the task's fixid. They are found through the branch's Tasks rows, so
        ' they must go before those rows; the same command and @id parameter are then reused for
        ' the tasks.
        Dim Cmd As New SQLiteCommand("DELETE FROM [Rtext] WHERE [NodeId] IN (SELECT [fixid] FROM [Tasks] WHERE [NodeId] = @id);", MyCon)
        Cmd.Parameters.AddWithValue("@id", Node.Name)
        Cmd.ExecuteNonQuery()
        Cmd.CommandText = "DELETE FROM [Tasks] WHERE [NodeId] = @id;"
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
        For Each n As TreeNode In Node.Nodes
            DeleteTasks(n)
        Next
    End Sub
#End Region

#Region "משימות"
    ' Shows the selected branch's tasks and the focused task's note.
    Sub ShowTasks()
        ' The previous task's note is saved before the list is cleared. Buzy keeps the list's
        ' events quiet while LoadTasks fills it, and ShowNote then loads the note of whichever row
        ' ends up focused.
        SaveNote()
        NoteKey = ""
        Sikum.Text = ""
        Lv.Items.Clear()
        RText.Clear()
        If Tv.SelectedNode Is Nothing Then Exit Sub
        Buzy = True
        LoadTasks(Tv.SelectedNode.Name)
        Buzy = False
        ShowNote()
    End Sub

    ''' <summary>
    ''' Picks the first row whose description matches Teur; under Option Compare Text the match
    ''' ignores case, and with no match nothing changes. Buzy stops the selection handler, so the
    ''' note is loaded once, by the explicit ShowNote.
    ''' </summary>
    Sub FocusTask(ByVal Teur As String)
        For Each r As ListViewItem In Lv.Items
            If r.SubItems(1).Text = Teur Then
                Buzy = True
                r.Focused = True
                r.Selected = True
                r.EnsureVisible()
                Buzy = False
                ShowNote()
                Exit Sub
            End If
        Next
    End Sub

    ' The status line: the shown branch's counts of open, done and overdue tasks.
    Sub Summarize()
        Dim Opened, Done, Late As Integer
        ' Both dates go through RevDate with 0 and are compared as strings. A task is late only
        ' when its end date is before today, so one ending today is not counted.
        Dim td As String = RevDate(DateTime.Today().ToString(), 0)
        For Each r As ListViewItem In Lv.Items
            If r.Checked Then
                Done += 1
            Else
                Opened += 1
                If RevDate(r.SubItems(4).Text, 0) < td Then Late += 1
            End If
        Next
        Sikum.Text = "פתוחות: " & Opened & "   בוצעו: " & Done & "   באיחור: " & Late
    End Sub

    Private Sub AddTask_Click(sender As Object, e As EventArgs) Handles AddTask.Click
        If Tv.SelectedNode Is Nothing Then
            Beep()
            Exit Sub
        End If
        Using f As New TaskEdit
            f.MyOper = 0
            If f.ShowDialog(Me) = DialogResult.OK Then NewTask(f)
        End Using
    End Sub

    ' A new row gets the next task id from SetlvItem.
    Sub NewTask(ByVal f As TaskEdit)
        SaveNote()
        Buzy = True
        Dim r As ListViewItem = Lv.Items.Add(" ")
        For i As Integer = 1 To 8
            r.SubItems.Add(" ")
        Next
        PutTask(f, r.Index, 0, "0", "", "0")
    End Sub

    Private Sub EditTask_Click(sender As Object, e As EventArgs) Handles EditTask.Click, Lv.DoubleClick
        Dim Ky As String = "", Tg As String = ""
        If Not IsValidKey(Ky, Tg) Then
            Beep()
            Exit Sub
        End If
        Dim r As ListViewItem = Lv.FocusedItem
        Using f As New TaskEdit
            f.MyOper = 1
            f.TpTxt = r.SubItems(2).Text
            f.PrTxt = r.SubItems(5).Text
            f.Teur.Text = r.SubItems(1).Text
            ' The list keeps dates as dd/MM/yyyy in the invariant culture, the form PutTask
            ' writes, so they parse back exactly.
            f.StartDate.Value = Date.ParseExact(r.SubItems(3).Text, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            f.EndDate.Value = Date.ParseExact(r.SubItems(4).Text, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            f.File.Text = r.SubItems(6).Text
            f.Link.Text = r.SubItems(7).Text
            ' The reminder cell packs three values: the remind flag, the remind-before flag, then
            ' the day count. For example, "1112" gives both flags on and 12 days.
            f.Remind.Checked = r.SubItems(8).Text.Substring(0, 1) = "1"
            f.RemindBef.Checked = r.SubItems(8).Text.Substring(1, 1) = "1"
            f.Days.Value = Val(r.SubItems(8).Text.Substring(2))
            If f.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            SaveNote()
            Buzy = True
            ' Editing keeps the row's check state, mark image, task tag and sticky flag; only the
            ' form's fields are replaced.
            PutTask(f, r.Index, CInt(r.Checked), r.ImageIndex, Tg, r.SubItems(1).Tag)
        End Using
    End Sub

    ' Writes TaskEdit's fields into row Ln, saves the list and shows it again in the current colours.
    Sub PutTask(ByVal f As TaskEdit, ByVal Ln As Integer, ByVal Stat As Integer, ByVal Mark As String, ByVal Tg As String, ByVal Stick As String)
        ' Example: remind on, remind-before off and 5 days give "105", the layout EditTask_Click
        ' reads back.
        Dim Rm As String = IIf(f.Remind.Checked, "1", "0") & IIf(f.RemindBef.Checked, "1", "0") & f.Days.Value.ToString()
        SetlvItem(Ln, Stat, f.Teur.Text, f.Type.Text, f.StartDate.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture),
                  f.EndDate.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), f.Prior.Text, f.File.Text, f.Link.Text, Rm, Mark, Tg, Stick)
        ' The whole list is saved for the selected branch, then reloaded so the row takes its
        ' saved place and colours; FocusTask then finds it again by description.
        SaveLvItems(Tv.SelectedNode.Name, Lv)
        Buzy = False
        ShowTasks()
        FocusTask(f.Teur.Text)
    End Sub

    Private Sub DelTask_Click(sender As Object, e As EventArgs) Handles DelTask.Click
        Dim Ky As String = "", Tg As String = ""
        If Not IsValidKey(Ky, Tg) Then
            Beep()
            Exit Sub
        End If
        ' Only this task's note row is removed. NoteKey is then cleared so ShowTasks does not save
        ' the note back.
        Dim Cmd As New SQLiteCommand("DELETE FROM [Rtext] WHERE [NodeId] = @ky;", MyCon)
        Cmd.Parameters.AddWithValue("@ky", Tg)
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
        NoteKey = ""
        Lv.FocusedItem.Remove()
        SaveLvItems(Ky, Lv)
        ShowTasks()
    End Sub

    ' A ticked task is done: SetlvItem restyles it and the list is saved. Mono ticks the row itself
    ' on a double-click, which opens the task instead: that tick is taken back.
    Private Sub Lv_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles Lv.ItemChecked
        If Buzy Then Exit Sub
        Dim r As ListViewItem = e.Item
        Buzy = True
        ' Undoing the tick raises ItemChecked again, which Buzy turns away. The row is then
        ' restyled and saved in whatever state it ends in.
        If DblClick Then r.Checked = Not r.Checked
        DblClick = False
        SetlvItem(r.Index, CInt(r.Checked), r.SubItems(1).Text, r.SubItems(2).Text, r.SubItems(3).Text, r.SubItems(4).Text, r.SubItems(5).Text,
                  r.SubItems(6).Text, r.SubItems(7).Text, r.SubItems(8).Text, r.ImageIndex, r.Tag, r.SubItems(1).Tag)
        SaveLvItems(Tv.SelectedNode.Name, Lv)
        Buzy = False
        Summarize()
    End Sub

    ' A double-click opens the task for editing and leaves its check box as it was.
    Private Sub Lv_MouseDown(sender As Object, e As MouseEventArgs) Handles Lv.MouseDown
        DblClick = e.Clicks > 1
    End Sub

    Private Sub SearchTask_Click(sender As Object, e As EventArgs) Handles SearchTask.Click
        Using s As New searchfrm
            s.ShowDialog(Me)
            ' MyPrm holds the chosen hit's description, or "" when nothing was chosen. FocusTask
            ' looks for it only in the list now shown.
            If s.MyPrm <> "" Then FocusTask(s.MyPrm)
        End Using
    End Sub

    Private Sub HelpMenu_Click(sender As Object, e As EventArgs) Handles HelpMenu.Click
        Using h As New Help
            h.ShowDialog(Me)
        End Using
    End Sub
#End Region

#Region "הערות"
    Private Sub Lv_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles Lv.ItemSelectionChanged
        ' Ignored while Buzy, on deselection, and when the row's note is already the one shown.
        ' The row is focused first because ShowNote, through IsValidKey, takes the focused row.
        If Buzy OrElse Not e.IsSelected OrElse e.Item.Tag = NoteKey Then Exit Sub
        e.Item.Focused = True
        ShowNote()
    End Sub

    Sub SaveNote()
        ' Only an edited note that belongs to a task is written. The flag is cleared either way,
        ' so the same text is not written twice.
        If RText.Modified AndAlso NoteKey <> "" Then SaveRtf(NoteKey, "")
        RText.Modified = False
    End Sub

    Sub ShowNote()
        Dim Ky As String = "", Tg As String = ""
        SaveNote()
        NoteKey = ""
        RText.Clear()
        If IsValidKey(Ky, Tg) Then
            Dim Rtf As String = LoadRtf(Tg)
            If Rtf IsNot Nothing Then RText.Rtf = Rtf
            NoteKey = Tg
        End If
        ' Cleared after loading, so only the user's own edits make SaveNote write.
        RText.Modified = False
    End Sub

    Private Sub PrintNote_Click(sender As Object, e As EventArgs) Handles PrintNote.Click
        If PrintDialog1.ShowDialog(Me) = DialogResult.OK Then PrintDocument1.Print()
    End Sub

    Private Sub PrintDocument1_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        FirstChar = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' FormatRange lays out text from FirstChar within the margins and returns where the next
        ' page begins. Pages continue until that reaches the text length, so an empty note prints
        ' one page.
        FirstChar = FormatRange(False, e, FirstChar, RText.TextLength, e.MarginBounds)
        e.HasMorePages = FirstChar < RText.TextLength
    End Sub
#End Region

#Region "דביקונים ותזכורות"
    ' Turns the focused task's sticky flag on, opening its sticky note, or off.
    Private Sub StickyTask_Click(sender As Object, e As EventArgs) Handles StickyTask.Click
        Dim Ky As String = "", Tg As String = ""
        If Not IsValidKey(Ky, Tg) Then
            Beep()
            Exit Sub
        End If
        SaveNote()
        Dim r As ListViewItem = Lv.FocusedItem
        ' Toggles between "1" and "0"; any other value, Nothing included, becomes "1". Turning the
        ' flag off saves it but leaves an open sticky window in place.
        r.SubItems(1).Tag = IIf(CStr(r.SubItems(1).Tag) = "1", "0", "1")
        SaveLvItems(Ky, Lv)
        If r.SubItems(1).Tag = "1" Then ShowSticky(Tv.SelectedNode.Text, r.SubItems(1).Text, Tg)
    End Sub

    Sub ShowSticky(ByVal Kot As String, ByVal Teur As String, ByVal Tg As String)
        Dim s As New Sticky
        s.Kot = Kot
        s.Koteret.Text = Teur
        Dim Rtf As String = LoadRtf(Tg)
        If Rtf IsNot Nothing Then s.R.Rtf = Rtf
        s.Show()
    End Sub

    Sub OpenStickies()
        Dim Cmd As New SQLiteCommand("SELECT [NodeId], [fixid], [text] FROM [Tasks] WHERE [Sticky] = @on;", MyCon)
        Cmd.Parameters.AddWithValue("@on", 1)
        Using Dr As SQLiteDataReader = Cmd.ExecuteReader
            While Dr.Read
                Dim fnd = Tv.Nodes.Find(Dr("NodeId").ToString, True)
                ' Rows whose branch is no longer in the tree are skipped.
                If fnd.Length Then ShowSticky(fnd(0).Text, Dr("text"), Dr("fixid").ToString)
            End While
        End Using
        Cmd.Dispose()
    End Sub

    ''' <summary>
    ''' The open tasks whose reminder is due today, a line each with description, branch and end
    ''' date: remind on the end date once it has come, or rembef from reminday days before it.
    ''' </summary>
    Function DueReminders() As String
        DueReminders = ""
        Dim Cmd As New SQLiteCommand("SELECT * FROM [Tasks] WHERE [status] = @open AND ([remind] = @on OR [rembef] = @on);", MyCon)
        Cmd.Parameters.AddWithValue("@open", "False")
        Cmd.Parameters.AddWithValue("@on", "1")
        Using Dr As SQLiteDataReader = Cmd.ExecuteReader
            While Dr.Read
                Dim EDate As Date = Date.ParseExact(Dr("e_date"), "yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture)
                ' Open tasks carry status "False", and end dates are stored as yyyy/MM/dd.
                ' Example: an end date 3 days ahead with reminday 5 gives a date 2 days ago, so
                ' the task is due; 10 days ahead with 5 gives a date 5 days ahead, so not yet.
                If (Dr("remind") = "1" AndAlso EDate <= Today) OrElse (Dr("rembef") = "1" AndAlso EDate.AddDays(-Dr("reminday")) <= Today) Then
                    Dim fnd = Tv.Nodes.Find(Dr("NodeId").ToString, True)
                    ' The branch is named by its full path, or left blank if the branch is gone.
                    ' RevDate with 1 turns the stored date back into dd/MM/yyyy.
                    DueReminders &= Dr("text") & " - " & If(fnd.Length, fnd(0).FullPath, "") & " - " & RevDate(Dr("e_date"), 1) & vbCrLf
                End If
            End While
        End Using
        Cmd.Dispose()
    End Function
#End Region

End Class
