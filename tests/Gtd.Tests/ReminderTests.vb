''' <summary>
''' Checks DueReminders on an empty branch, then on five tasks: one with a reminder on the day, two
''' ahead with five days' notice, one with no reminder, and a done one. Only the first two are
''' listed.
''' </summary>
Public Class ReminderTests

    <Fact>
    Sub DueRemindersListOnlyOpenTasksWhoseReminderHasCome()
        Dim m = StartNew()
        m.AddRoot.PerformClick()
        Assert.Equal("", m.DueReminders())
        AddTask(m, "היום", Today, Remind:=True)
        AddTask(m, "בעוד שלושה", Today.AddDays(3), Days:=5)
        AddTask(m, "בעוד עשרה", Today.AddDays(10), Days:=5)
        AddTask(m, "בלי תזכורת", Today)
        AddTask(m, "בוצעה", Today, Remind:=True)
        m.Lv.Items(4).Checked = True
        Dim Due = m.DueReminders().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal({"היום - ענף חדש - " & Today.ToString("dd/MM/yyyy"), "בעוד שלושה - ענף חדש - " & Today.AddDays(3).ToString("dd/MM/yyyy")}, Due)
    End Sub
End Class
