''' <summary>
''' Checks that the sticky toggle opens a Sticky window carrying the task's note. MainForm reopens
''' that window at the next start from the stored flag, and toggling off keeps the open window but
''' stops the reopening. A second test steps Help through its six pages, checking the counter and
''' the disabled buttons at either end.
''' </summary>
Public Class StickyTests

    <Fact>
    Sub StickyNoteOpensAndComesBackAtStartUntilToggledOff()
        Dim m = StartNew()
        m.AddRoot.PerformClick()
        AddTask(m, "דביקה", Today.AddDays(1))
        m.RText.Text = "on the desk"
        m.RText.Modified = True
        m.StickyTask.PerformClick()
        Assert.Equal("on the desk", Stickies().Single().R.Text.TrimEnd())
        m = Restart()
        Dim s = Stickies().Single()
        Assert.Equal("דביקה", s.Koteret.Text)
        Assert.Equal("on the desk", s.R.Text.TrimEnd())
        Assert.Equal("1", m.Lv.Items(0).SubItems(1).Tag)
        m.StickyTask.PerformClick()
        Assert.Single(Stickies())
        Restart()
        Assert.Empty(Stickies())
    End Sub

    <Fact>
    Sub HelpStepsThroughItsSixPages()
        Using h As New Help
            h.Show()
            Assert.EndsWith("(1/6)", h.Kot.Text)
            Assert.False(h.PrevBt.Enabled)
            For i = 1 To 5
                h.NextBt.PerformClick()
            Next
            Assert.EndsWith("(6/6)", h.Kot.Text)
            Assert.False(h.NextBt.Enabled)
            h.PrevBt.PerformClick()
            Assert.EndsWith("(5/6)", h.Kot.Text)
        End Using
    End Sub
End Class
