''' <summary>
''' Drives MainForm through its buttons and public methods on a fresh store from StartNew, then
''' checks what the MainForm returned by Restart shows. Branches are checked for their numeric ids
''' and nesting. Tasks are checked for all eight list cells, their order and a failed save. Notes
''' are checked for an unchanged RTF round trip, and branch deletion for removing tasks and notes
''' from the Tasks and Rtext tables. Protected event raisers are called through reflection where a
''' mouse press or label edit is needed. Other tests cover done and overdue styling with the
''' status-line counts, and the header after a rename.
''' </summary>
Public Class MainFormTests

    <Fact>
    Sub BranchesComeBackWithTheirParentsAndOrder()
        Dim m = StartNew()
        m.AddRoot.PerformClick()
        m.AddRoot.PerformClick()
        m.Tv.SelectedNode = m.Tv.Nodes(0)
        m.AddSub.PerformClick()
        m.Tv.SelectedNode = m.Tv.Nodes(0)
        m.AddSub.PerformClick()
        ' The second sub-branch is renamed directly and saved. After the reload its FullPath joins
        ' the parent's default text and the child's new one.
        m.Tv.Nodes(0).Nodes(1).Text = "שני"
        savenodes(m.Tv.Nodes)
        m = Restart()
        Assert.Equal(IO.Path.Combine(Folder, "Gtd"), m.DbName)
        ' Ids follow creation order across levels: the two roots took 1 and 2, then the
        ' sub-branches took 3 and 4, because MaxId scans the whole tree.
        Assert.Equal({"1", "2"}, m.Tv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name))
        Assert.Equal({"3", "4"}, m.Tv.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Name))
        Assert.Equal("ענף חדש\שני", m.Tv.Nodes(0).Nodes(1).FullPath)
        Assert.Equal(0, m.Tv.Nodes(1).Nodes.Count)
    End Sub

    <Fact>
    Sub TasksComeBackWithEveryFieldAndDoneTasksLast()
        Dim m = StartNew()
        m.AddRoot.PerformClick()
        AddTask(m, "ראשונה", Today)
        Using f As New TaskEdit
            f.Show()
            f.Teur.Text = "שנייה"
            f.Type.SelectedIndex = 2
            f.Prior.SelectedIndex = 1
            f.StartDate.Value = New Date(2026, 1, 2)
            f.EndDate.Value = New Date(2027, 3, 4)
            f.File.Text = "/tmp/a.txt"
            f.Link.Text = "http://localhost/"
            f.Remind.Checked = True
            f.RemindBef.Checked = True
            f.Days.Value = 12
            m.NewTask(f)
        End Using
        ' Ticking the first row, the earlier task, goes through Lv_ItemChecked and saves; after
        ' the reload that task is listed second.
        m.Lv.Items(0).Checked = True
        m = Restart()
        Assert.Equal({"שנייה", "ראשונה"}, m.Lv.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(1).Text))
        Dim t = m.Lv.Items(0)
        ' These are index 2 of the default types and index 1 of the default priorities. The last
        ' cell packs remind, remind-before and 12 days.
        Assert.Equal({"שנייה", "שיגרה", "02/01/2026", "04/03/2027", "דחוף", "/tmp/a.txt", "http://localhost/", "1112"},
                     Enumerable.Range(1, 8).Select(Function(i) t.SubItems(i).Text))
        Assert.False(t.Checked)
        Assert.True(m.Lv.Items(1).Checked)
        Assert.NotEqual(t.Tag, m.Lv.Items(1).Tag)
        ' A save that fails keeps the rows it would replace, and the next save works.
        t.SubItems(8).Text = "1"
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() SaveLvItems(m.Tv.SelectedNode.Name, m.Lv))
        Assert.Equal(2L, Count("Tasks"))
        t.SubItems(8).Text = "1112"
        SaveLvItems(m.Tv.SelectedNode.Name, m.Lv)
    End Sub

    <Fact>
    Sub EmptyDescriptionIsCancelledByTaskEdit()
        Using f As New TaskEdit
            f.Show()
            f.Ok.PerformClick()
            Assert.Equal(DialogResult.Cancel, f.DialogResult)
        End Using
    End Sub

    <Fact>
    Sub NoteComesBackUnchanged()
        Dim m = StartNew()
        m.AddRoot.PerformClick()
        AddTask(m, "עם הערה", Today)
        m.RText.Text = "A note"
        m.RText.Modified = True
        Dim Rtf = m.RText.Rtf
        m = Restart()
        Assert.Equal(Rtf, LoadRtf(m.Lv.Items(0).Tag))
        ' Mono's RTF reader ends the text with a line break.
        Assert.Equal("A note", m.RText.Text.TrimEnd())
    End Sub

    <Fact>
    Sub DeletingABranchDeletesItsSubBranchesTasksAndNotes()
        Dim m = StartNew()
        m.AddRoot.PerformClick()
        m.AddSub.PerformClick()
        AddTask(m, "בתת ענף", Today)
        m.RText.Text = "note"
        m.RText.Modified = True
        m.Tv.SelectedNode = m.Tv.Nodes(0)
        AddTask(m, "בענף", Today)
        ' Both branches hold a task, and the sub-branch task has an edited note; deleting the root
        ' must clear all of them from the store.
        m.DeleteBranch(m.Tv.Nodes(0))
        Assert.Equal(0, m.Tv.Nodes.Count)
        Assert.Equal(0, Count("Tasks"))
        Assert.Equal(0, Count("Rtext"))
        Assert.Equal(0, Restart().Tv.Nodes.Count)
    End Sub

    <Fact>
    Sub DoneAndOverdueTasksAreStyledAndCounted()
        Dim m = StartNew()
        m.AddRoot.PerformClick()
        AddTask(m, "באיחור", Today.AddDays(-1))
        AddTask(m, "בזמן", Today)
        AddTask(m, "בוצעה", Today.AddDays(-1))
        m.Lv.Items(2).Checked = True
        Dim Done = m.Lv.Items(2)
        Assert.Equal(Color.DimGray, Done.ForeColor)
        Assert.True(Done.Font.Strikeout)
        Assert.Equal(Color.Red, m.Lv.Items(0).SubItems(4).ForeColor)
        Assert.NotEqual(Color.Red, m.Lv.Items(1).SubItems(4).ForeColor)
        Assert.Equal("פתוחות: 2   בוצעו: 1   באיחור: 1", m.Sikum.Text)
    End Sub

    ' Mono ticks the row itself on the second MouseDown of a double-click, which opens the task.
    <Fact>
    Sub DoubleClickLeavesTheTaskOpenAndAClickTicksIt()
        Dim m = StartNew()
        m.AddRoot.PerformClick()
        AddTask(m, "דוח רבעוני", Today)
        Dim OnMouseDown = GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each Clicks In {2, 1}
            ' Clicks 2 stands for the second press of a double-click, so the tick that follows is
            ' taken back, both in memory and after reload; Clicks 1 lets the tick stand.
            OnMouseDown.Invoke(m.Lv, {New MouseEventArgs(MouseButtons.Left, Clicks, 5, 5, 0)})
            m.Lv.Items(0).Checked = True
            Assert.Equal(Clicks = 1, m.Lv.Items(0).Checked)
            m = Restart()
            Assert.Equal(Clicks = 1, m.Lv.Items(0).Checked)
        Next
    End Sub

    <Fact>
    Sub TheHeaderNamesTheBranchAsItIsNamed()
        Dim m = StartNew()
        m.AddRoot.PerformClick()
        Dim n = m.Tv.SelectedNode
        Dim OnAfterLabelEdit = GetType(TreeView).GetMethod("OnAfterLabelEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Raising AfterLabelEdit with a new label runs Tv_AfterLabelEdit, whose ShowTasks rewrites
        ' the header with the branch's new name.
        OnAfterLabelEdit.Invoke(m.Tv, {New NodeLabelEditEventArgs(n, "Work")})
        Assert.Equal("מציג Work - אין משימות, לחץ על הוספת משימה למשימה חדשה", m.Koteret.Text)
    End Sub
End Class
