''' <summary>
''' Exercises the priority and type tables from both ends: TypesForm edits checked after Restart,
''' the SaveParams and LoadParams round trip, and what a task shows when its priority leaves the
''' table. It also checks how TaskEdit reacts when its chosen entry is deleted through the tables'
''' default instance. The last test drives SetlvItem directly through every place, table and known
''' or unknown value, then with both switches on. Params slots 0 and 2 belong to types, and slots 3
''' and 5 to priorities.
''' </summary>
Public Class TablesTests

    <Fact>
    Sub TypesFormAddsAnEntryAndTheSwitchAndBothComeBack()
        StartNew()
        Using t As New TypesForm
            t.TableType = 0
            t.Show()
            Dim n = t.Lst.Items.Count
            For Each Bad In {"", "א,ב"}
                t.Txt.Text = Bad
                t.AddBt.PerformClick()
            Next
            ' GoodName refuses both an empty name and one with a comma, so the list keeps its
            ' size.
            Assert.Equal(n, t.Lst.Items.Count)
            t.Txt.Text = "בדיקה"
            t.AddBt.PerformClick()
            t.ColorOn.Checked = True
            t.Place.SelectedIndex = 2
            t.Ok.PerformClick()
        End Using
        Restart()
        Assert.Equal("בדיקה", Prior.Last())
        Assert.Equal("1", Params(3))
        Assert.Equal("2", Params(5))
        ' The types switch stays "0"; only the priorities' slots changed.
        Assert.Equal("0", Params(0))
    End Sub

    <Fact>
    Sub SaveParamsAndLoadParamsKeepAllFiveArrays()
        StartNew()
        Types = {"א", "ב"}
        Prior = {"ג'", "ד", "ה"}
        TypeCol = {"Blue", "#00FF00"}
        PriorCol = {"Red", "Yellow", "Black"}
        Params = {"1", "0", "2", "1", "0", "1", "0", "0"}
        SaveParams()
        Restart()
        Assert.Equal({"א", "ב"}, Types)
        Assert.Equal({"ג'", "ד", "ה"}, Prior)
        Assert.Equal({"Blue", "#00FF00"}, TypeCol)
        Assert.Equal({"Red", "Yellow", "Black"}, PriorCol)
        Assert.Equal({"1", "0", "2", "1", "0", "1", "0", "0"}, Params)
    End Sub

    ' A task keeps its priority's text when the entry leaves the table: it is listed with no colour.
    <Fact>
    Sub ATaskWhosePriorityWasRemovedIsListedAtTheNextStart()
        Dim m = StartNew()
        m.AddRoot.PerformClick()
        AddTask(m, "דחופה", Today.AddDays(-1))
        Using t As New TypesForm
            t.TableType = 0
            t.Show()
            t.ColorOn.Checked = True
            t.Place.SelectedIndex = 0
            t.Lst.Items(0).Selected = True
            t.DelBt.PerformClick()
            t.Ok.PerformClick()
        End Using
        Dim r = Restart().Lv.Items(0)
        Assert.Equal({"דחופה", "דחוף מאד"}, {r.SubItems(1).Text, r.SubItems(5).Text})
        ' With no colour, the priority cell has the same background as the start-date cell.
        Assert.Equal(r.SubItems(3).BackColor, r.SubItems(5).BackColor)
        Assert.Equal(Color.Red, r.SubItems(4).ForeColor)
    End Sub

    ' TaskEdit shows the tables' default instance; here it removes the last entry, the chosen one.
    <Fact>
    Sub RemovingTheChosenLastEntryChoosesTheNewLast()
        StartNew()
        ' The handler runs as soon as TaskEdit shows the form: it selects the last entry, deletes
        ' it and presses OK.
        Dim Tables = Gtd.My.MyProject.Forms.TypesForm
        AddHandler Tables.VisibleChanged, Sub()
                                              If Not Tables.Visible Then Exit Sub
                                              Tables.Lst.Items(Tables.Lst.Items.Count - 1).Selected = True
                                              Tables.DelBt.PerformClick()
                                              Tables.Ok.PerformClick()
                                          End Sub
        Using f As New TaskEdit
            f.Show()
            f.Prior.SelectedIndex = f.Prior.Items.Count - 1
            f.Type.SelectedIndex = f.Type.Items.Count - 1
            f.PriorWin.PerformClick()
            f.TypeWin.PerformClick()
            ' Each combo falls back to the new last entry of its table.
            Assert.Equal({" רגיל", "רעיון"}, {f.Prior.Text, f.Type.Text})
        End Using
        Tables.Dispose()
    End Sub

    ' Each place colours its cells: 0 the table's own column, 1 the description, 2 the whole row;
    ' a type or priority that is not in its table colours none.
    <Fact>
    Sub SetlvItemColoursByTypeAndByPriorityAtEachPlace()
        Dim m = StartNew()
        Types = {"א", "ב"}
        TypeCol = {"White", "Green"}
        Prior = {"ג", "ד"}
        PriorCol = {"White", "Blue"}
        ' These are the cells coloured at places 1 and 2; place 0 uses the table's own column,
        ' held in Own.
        Dim Cells = {({2}), ({1}), Enumerable.Range(0, 9).ToArray()}
        For Place = 0 To 2
            For Each ByPrior In {False, True}
                For Each Known In {True, False}
                    ' Only one table's switch is on per pass, and both tables share the place
                    ' under test.
                    Params = {If(ByPrior, "0", "1"), "0", Place.ToString(), If(ByPrior, "1", "0"), "0", Place.ToString()}
                    Dim r = m.Lv.Items.Add(" ")
                    For i = 1 To 8
                        r.SubItems.Add(" ")
                    Next
                    SetlvItem(r.Index, 0, "t", If(Known, "ב", "x"), "01/01/2026", "01/01/2099", If(Known, "ד", "x"), "", "", "000", 0, "1", "0")
                    Dim Own = If(ByPrior, {5}, {2})
                    Dim Want = If(Place = 0, Own, Cells(Place))
                    For i = 0 To 8
                        ' Blue is the priority colour and Green the type colour. Each is expected
                        ' only in its own cells, only for known values, and only when its switch
                        ' is on.
                        Assert.Equal(Known AndAlso Want.Contains(i) AndAlso ByPrior, r.SubItems(i).BackColor.ToArgb() = Color.Blue.ToArgb())
                        Assert.Equal(Known AndAlso Want.Contains(i) AndAlso Not ByPrior, r.SubItems(i).BackColor.ToArgb() = Color.Green.ToArgb())
                    Next
                Next
            Next
        Next
        ' With both switches on at place 1, the description cell ends up in the priority colour.
        Params = {"1", "0", "1", "1", "0", "1"}
        SetlvItem(0, 0, "t", "ב", "01/01/2026", "01/01/2099", "ד", "", "", "000", 0, "1", "0")
        Assert.Equal(Color.Blue.ToArgb(), m.Lv.Items(0).SubItems(1).BackColor.ToArgb())
    End Sub
End Class
