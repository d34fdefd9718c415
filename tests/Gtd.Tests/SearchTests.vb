Public Class SearchTests

    ' Two branches, "word" in a description of each and "hidden" only in a note of the second.
    Function Search(Txt As String, Optional Mark As Boolean = True, Optional CurView As Boolean = False) As searchfrm
        Dim s As New searchfrm
        s.Show()
        s.Txt.Text = Txt
        s.SrchMark.Checked = Mark
        s.CurView.Checked = CurView
        s.Ok.PerformClick()
        Return s
    End Function

    <Fact>
    Sub SearchFindsDescriptionsAndNotesByItsOptions()
        Dim m = StartNew()
        m.AddRoot.PerformClick()
        AddTask(m, "a word here", Today)
        m.AddRoot.PerformClick()
        AddTask(m, "the word there", Today)
        m.RText.Text = "hidden text"
        m.RText.Modified = True
        m.SaveNote()
        Dim s = Search("word")
        Assert.Equal({"a word here", "the word there"}, s.Lv.Items.Cast(Of ListViewItem).Select(Function(r) r.Text).OrderBy(Function(t) t))
        Assert.Equal("ענף חדש", s.Lv.Items(0).SubItems(1).Text)
        Assert.Equal("נמצאו : 2 משימות", s.Found.Text)
        Assert.Equal(1, Search("word", CurView:=True).Lv.Items.Count)
        Assert.Equal("the word there", Search("hidden").Lv.Items(0).Text)
        Assert.Equal(0, Search("hidden", Mark:=False).Lv.Items.Count)
        m.Tv.SelectedNode = m.Tv.Nodes(0)
        Assert.Equal(0, Search("hidden", CurView:=True).Lv.Items.Count)
        s = Search("")
        Assert.Equal(0, s.Lv.Items.Count)
        Assert.False(s.Found.Visible)
        ' A hit whose branch is not in the tree has nowhere to go: a double-click leaves it listed.
        m.Tv.Nodes(1).Remove()
        s = Search("there")
        s.Lv.Items(0).Focused = True
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s.Lv, {EventArgs.Empty})
        Assert.True(s.Visible)
    End Sub
End Class
