' Stores a project's node tree, each node's task list, rich text per key and a row of display
' settings in one SQLite file, and moves them between that file and the main form's tree view,
' list view and rich text box. OpenIt must run first: it settles the database path, opens the
' shared connection MyCon and creates any missing tables, and every other routine runs commands on
' that connection until CloseIt closes it. Loadtree and savenodes read or rewrite the whole Nodes
' table, while LoadTasks and SaveLvItems read or replace the Tasks rows of one node key.
' LoadParams fills the module's arrays, which SetlvItem reads when it colours rows, and SaveParams
' writes them back. Option Compare Text makes = and < between strings in this module ignore case.
Option Compare Text

Imports System.Data.SQLite

Module FileIo

    ''' <summary>
    ''' Type and priority names, each split from one comma-separated column of the Params row.
    ''' SetlvItem finds a task's type or priority by its position here and takes the colour at the
    ''' same position in TypeCol or PriorCol, so each name array and its colour array must stay
    ''' aligned.
    ''' </summary>
    Public Types() As String
    Public Prior() As String
    Public TypeCol() As String
    Public PriorCol() As String
    ''' <summary>
    ''' Extra settings split from the Params row's Extra column. SetlvItem reads entries 0, 2, 3 and
    ''' 5 for any item that is not checked.
    ''' </summary>
    Public Params() As String
    ''' <summary>
    ''' A single connection shared by every routine in the module, opened in OpenIt and kept open
    ''' until CloseIt.
    ''' </summary>
    Public MyCon As New SQLiteConnection

    ''' <summary>
    ''' Copies the selected tree node's Name and the focused list item's Tag into the ByRef
    ''' arguments, which are the keys used for Tasks and Rtext rows. The Boolean results go through
    ''' an Integer return type, so callers get 0 when either selection is missing, with the
    ''' arguments untouched, and -1 otherwise.
    ''' </summary>
    Function IsValidKey(ByRef Tv As String, ByRef Lv As String) As Integer
        If MainForm.Tv.SelectedNode Is Nothing Then
            Return False
        End If

        If MainForm.Lv.FocusedItem Is Nothing Then
            Return False
        End If
        Tv = MainForm.Tv.SelectedNode.Name
        Lv = MainForm.Lv.FocusedItem.Tag
        Return True
    End Function


    Sub CloseIt()
        MyCon.Close()
    End Sub

    Sub OpenIt()
        Dim Cmd As SQLiteCommand
        Dim Strsql As String

        MainForm.Buzy = True
        ' If no file named DbName plus ".Db" exists, the name falls back to the project name in
        ' the current directory. Opening a path that does not exist makes SQLite create an empty
        ' database there.
        If Not My.Computer.FileSystem.FileExists(MainForm.DbName & ".Db") Then MainForm.DbName = My.Computer.FileSystem.CurrentDirectory & "\" & MainForm.ProjName
        MyCon.ConnectionString = "Data Source=" & MainForm.DbName & ".Db;"

        ' The open happens before the Try, so a failure here goes to the caller and not to the
        ' message box.
        MyCon.Open()
        Cmd = New SQLiteCommand(MyCon)
        Try

            ' All table and index statements are joined into one command text and run by a single
            ' ExecuteNonQuery. Because of IF NOT EXISTS, reopening an existing file leaves its
            ' tables and data as they are.
            Strsql = "CREATE TABLE IF NOT EXISTS [Nodes] ("
            Strsql = Strsql & "[NodeId]  [INTEGER(6)] NOT NULL ON CONFLICT ROLLBACK,"
            Strsql = Strsql & "[NodeNo] [integer(5)], [nodelevel] [integer(2)], [parentId] [integer(6)], [NodeType] [Integer(2)], [picId] [integer(3)], [NodeText] [CHAR(255)],"
            Strsql = Strsql & "CONSTRAINT [] PRIMARY KEY ([NodeId]) ON CONFLICT ROLLBACK);"
            Strsql = Strsql & "CREATE INDEX IF NOT EXISTS [NodeKey] ON [Nodes] ([Nodeno], [nodelevel]);"

            ' Tasks has no primary key, and SaveLvItems inserts values by position, so the column
            ' order here must match the order of the values it builds.
            Strsql = Strsql & "CREATE TABLE IF NOT EXISTS [Tasks] ("
            Strsql = Strsql & "[NodeId] [INTEGER(6)],[fixid] [integer(6)],"
            Strsql = Strsql & "[line] [INTEGER(6)], [text] [char(30)], [type] [char(10)], [s_date] [text(10)], [e_date] [text(10)], [Prior] [char(10)],"
            Strsql = Strsql & "[File] [Char(30)], [link] [char(30)], [status] [char(10)], [remind] [char(1)], [rembef] [char(1)], [reminday] [integer(3)], [mark] [char(1)], [Sticky] [integer(2)]);"
            Strsql = Strsql & "CREATE INDEX IF NOT EXISTS [TaskKey] ON [Tasks] ([NodeId], [line]);"

            ' Holds one blob per key. LoadTasks looks up a task's Tag here, so this NodeId column
            ' holds task keys.
            Strsql = Strsql & "CREATE TABLE If Not EXISTS [Rtext] ("
            Strsql = Strsql & "[NodeId]  [INTEGER(6)] Not NULL On CONFLICT ROLLBACK,"
            Strsql = Strsql & "[Text] [Blob],"
            Strsql = Strsql & "CONSTRAINT [] PRIMARY KEY ([NodeId]) On CONFLICT ROLLBACK);"

            ' Meant to hold a single row whose columns are comma-separated lists. LoadParams
            ' inserts that row into an empty table, and SaveParams updates it by RowId 1.
            Strsql = Strsql & "CREATE TABLE If Not EXISTS [Params] ([priority] [char(30)], [Types] [char(30)], [TypeCol] [char(30)], [PriorCol] [char(30)], [Extra] [char(30)]);"

            Cmd.CommandText = Strsql
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()

        Catch
            ' Any failure while creating the schema is only shown in a message box and is not
            ' rethrown, so the caller carries on with the connection open.
            MsgBox("לא ניתן לפתוח את קובץ בסיס הנתונים", 0, "טעות קריטית")
            Cmd.Dispose()

        End Try
        MainForm.Buzy = False
    End Sub

    ''' <summary>
    ''' Rewrites the whole Nodes table in one transaction: all rows are deleted, then DoInsert
    ''' writes the current tree, so the table mirrors the tree exactly after a commit.
    ''' </summary>
    Sub savenodes(ByVal nodes As TreeNodeCollection)
        MainForm.Buzy = True
        Dim Cmd As SQLiteCommand
        Cmd = New SQLiteCommand(MyCon)
        Cmd.CommandText = "BEGIN TRANSACTION;"
        Cmd.ExecuteNonQuery()
        Try
            ' A failed delete is ignored, and the inserts still run inside the same transaction.
            Cmd.CommandText = "DELETE from [nodes]"
            Cmd.ExecuteNonQuery()
        Catch
        End Try
        Try
            DoInsert(Cmd, nodes)
        Catch
            ' As in SaveLvItems, a failed insert rolls the tree back and ends the transaction.
            Cmd.CommandText = "ROLLBACK TRANSACTION;"
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
            Throw
        End Try
        ' Reached only when every insert succeeded.
        Cmd.CommandText = "COMMIT TRANSACTION;"
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
        MainForm.Buzy = False
    End Sub


    ''' <summary>
    ''' Writes one row per node before recursing into its children, so each parent's row is inserted
    ''' ahead of its children's rows. Loadtree can only attach a child whose parent is already in
    ''' the tree.
    ''' </summary>
    Sub DoInsert(ByVal sqlCommand As SQLiteCommand, ByVal nodes As TreeNodeCollection)
        Dim Strsql As String
        Dim subst As String
        For Each n As TreeNode In nodes
            ' Single quotes are doubled so the text fits inside a quoted SQL literal, e.g. O'Neil
            ' becomes O''Neil.
            subst = n.Text.Replace("'", "''")
            Strsql = "INSERT OR REPLACE INTO [Nodes] VALUES ('"
            ' Values follow the column order: NodeId from Name, NodeNo from the index among
            ' siblings, nodelevel from Level (0 for roots), then parentId, NodeType from Tag,
            ' picId from ImageIndex and NodeText.
            Strsql = Strsql & n.Name & "','" & n.Index.ToString() & "','" & n.Level.ToString & "','"
            If n.Parent Is Nothing Then
                ' -1 marks a root, and Loadtree tests for this value.
                Strsql = Strsql & "-1"
            Else
                Strsql = Strsql & n.Parent.Name
            End If
            Strsql = Strsql & "','" & n.Tag & "','" & n.ImageIndex.ToString() & "','" & subst & "')"
            sqlCommand.CommandText = Strsql
            sqlCommand.ExecuteNonQuery()
            DoInsert(sqlCommand, n.Nodes)
        Next
    End Sub

    Sub Loadtree()
        Dim parid As Integer
        Dim fnd() As TreeNode
        Dim newItem As TreeNode

        MainForm.Buzy = True
        MainForm.Tv.Nodes.Clear()
        Dim Cmd As SQLiteCommand
        Cmd = New SQLiteCommand(MyCon)
        Cmd.CommandText = "Select * from [nodes]"
        Dim Dr As SQLiteDataReader = Cmd.ExecuteReader
        Using (Dr)
            While Dr.Read()
                newItem = New TreeNode
                newItem.Text = Dr.Item("Nodetext")
                newItem.ImageIndex = Dr.Item("PicId")
                newItem.SelectedImageIndex = Dr.Item("PicId")
                newItem.Tag = Dr.Item("NodeType").ToString
                newItem.Name = Dr.Item("NodeId").ToString
                parid = Dr.Item("ParentId")
                If parid = -1 Then
                    MainForm.Tv.Nodes.Add(newItem)
                    MainForm.Tv.SelectedNode = newItem
                Else
                    ' Find searches the whole tree by Name, with parid converted to its string.
                    ' The first match receives the child, so a parent's row must be read before
                    ' its children's rows, or fnd is empty and fnd(0) throws.
                    fnd = MainForm.Tv.Nodes.Find(parid, True)
                    fnd(0).Nodes.Add(newItem)
                    fnd(0).Expand()
                    ' Selection ends up on the last root read or on the parent of the last child
                    ' read.
                    MainForm.Tv.SelectedNode = fnd(0)
                End If
            End While
        End Using
        Cmd.Dispose()
        MainForm.Buzy = False
        MainForm.Koteret.Text = MainForm.ProjName
    End Sub

    ''' <summary>
    ''' Stores the current RTF of MainForm.RText as UTF-8 bytes under key Ky and replaces any
    ''' earlier blob for that key. The bytes go in as a binary parameter rather than in the SQL
    ''' text.
    ''' </summary>
    Sub SaveRtf(ByVal Ky As String, ByVal Buf As String)

        Dim Bt() As Byte
        Bt = System.Text.Encoding.UTF8.GetBytes(MainForm.RText.Rtf)
        Dim Cmd As SQLiteCommand
        Dim Strsql As String
        Cmd = New SQLiteCommand(MyCon)
        Strsql = "Insert or replace into [Rtext] Values ('" & Ky & "', @bt)"
        Cmd.CommandText = Strsql
        Cmd.Parameters.Add("@bt", DbType.Binary, Bt.Length).Value = Bt
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()

    End Sub

    ''' <summary>
    ''' Returns Nothing when no row matches, because the function result is never assigned on that
    ''' path. Otherwise it returns the blob decoded as text.
    ''' </summary>
    Function LoadRtf(ByVal Ky As String) As String
        Dim Strsql As String
        Dim Bt() As Byte
        Dim Cmd As SQLiteCommand
        Cmd = New SQLiteCommand(MyCon)
        Strsql = "Select * From [Rtext] Where Nodeid = '" & Ky & "'"
        Cmd.CommandText = Strsql
        ' With SequentialAccess, columns are meant to be read in order, and the blob is fetched
        ' through GetBytes rather than as a whole value.
        Dim Dr As SQLiteDataReader = Cmd.ExecuteReader(CommandBehavior.SequentialAccess)
        Dr.Read()
        If Not Dr.HasRows Then
            Dr.Close()
            Cmd.Dispose()
            Exit Function
        End If
        If Not Dr.Item(1) Is Nothing Then
            ' Calling GetBytes with a Nothing buffer returns the field's total length, which sizes
            ' the array before the second call copies the data. For example, a 1200-byte blob
            ' gives Bt(0 To 1199).
            Dim byteCount As Long = Dr.GetBytes(Dr.GetOrdinal("Text"), 0, Bt, 0, 0)
            ReDim Bt(0 To byteCount - 1)
            Dr.GetBytes(1, 0, Bt, 0, byteCount)
            LoadRtf = System.Text.Encoding.Default.GetString(Bt)
        End If
        Dr.Close()
        Cmd.Dispose()
    End Function

    Sub LoadParams()
        Dim parx As String
        Dim typx As String
        Dim Cmd As SQLiteCommand
        Cmd = New SQLiteCommand(MyCon)
        Cmd.CommandText = "select * from [params]"
        Dim Dr As SQLiteDataReader = Cmd.ExecuteReader
        Dr.Read()
        ' With no Params row, built-in defaults go into the arrays and are written as the first
        ' row. Otherwise each stored column is split on commas into its array.
        If Not Dr.HasRows Then
            Dr.Close()
            parx = "דחוף מאד,דחוף,בינונית, רגיל, נמוך"
            ' Split keeps the spaces that follow some commas, so those names start with a space.
            ' SetlvItem's IndexOf only matches a task whose stored type or priority has that space
            ' as well.
            Prior = parx.Split(",")
            typx = "משימה ראשית, משימה משנית,שיגרה,רעיון, מסמך"
            Types = typx.Split(",")
            ' Colour names are later passed to ColorTranslator.FromHtml, which accepts named
            ' colours as well as #RRGGBB values.
            TypeCol = "Red,Violet,Purple,Yellow,pink,Black".Split(",")
            PriorCol = "Red,Violet,Purple,Yellow,pink,Black".Split(",")
            Cmd.CommandText = "Insert into [Params] values('" & parx & "','" & typx & "','Red,Violet,Purple,Yellow,pink,Black', 'Red,Violet,Purple,Yellow,pink,Black', '0,0,0,0,0,0,0,0,0');"
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
            ' Each entry starts at "0", which converts to False, so colouring by type and by
            ' priority starts off.
            parx = "0,0,0,0,0,0,0,0"
            Params = parx.Split(",")
        Else
            parx = Dr.Item("Priority")
            Prior = parx.Split(",")
            parx = Dr.Item("Types")
            Types = parx.Split(",")
            parx = Dr.Item("TypeCol")
            TypeCol = parx.Split(",")
            parx = Dr.Item("PriorCol")
            PriorCol = parx.Split(",")
            parx = Dr.Item("Extra")
            Params = parx.Split(",")
            Dr.Close()
        End If
        Cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Joins the arrays back into comma-separated strings and updates the row with RowId 1. If that
    ''' row is missing, nothing is written.
    ''' </summary>
    Sub SaveParams()
        Dim Strsql As String

        Dim Pr As String
        Dim Tp As String
        Dim Cmd As SQLiteCommand
        Cmd = New SQLiteCommand(MyCon)

        Pr = String.Join(",", Prior)
        Tp = String.Join(",", Types)
        ' Quotes are doubled for the SQL literal. A comma inside a name would split that name into
        ' two entries at the next LoadParams.
        Pr = Pr.Replace("'", "''")
        Tp = Tp.Replace("'", "''")
        Strsql = "Update [Params] Set [Priority] = '" & Pr & "', [Types] = '" & Tp
        Pr = String.Join(",", TypeCol)
        Tp = String.Join(",", PriorCol)
        Strsql = Strsql & "', [TypeCol] = '" & Pr & "', [PriorCol] = '" & Tp & "',[Extra] = '" & String.Join(",", Params) & "' Where RowId = 1"
        Cmd.CommandText = Strsql
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Replaces every Tasks row for key Ky with one row per list item, inside one transaction, so
    ''' the stored list for a node always matches the list view after a commit.
    ''' </summary>
    Sub SaveLvItems(ByVal Ky As String, ByVal Lv As ListView)
        Dim mydata As String
        Dim subst As String

        Dim Strsql As String
        Dim Cmd As SQLiteCommand
        Cmd = New SQLiteCommand(MyCon)
        Cmd.CommandText = "BEGIN TRANSACTION;"
        Cmd.ExecuteNonQuery()
        Try
            Cmd.CommandText = "DELETE from [Tasks] WHERE [nodeid] = '" & Ky & " ';"
            Cmd.ExecuteNonQuery()
        Catch

        End Try

        Try
            For Each r As ListViewItem In Lv.Items
                Strsql = "INSERT OR REPLACE INTO [Tasks] VALUES ('"
                Strsql = Strsql & Ky & "','"
                Strsql = Strsql & r.Tag & "','"
                ' The line column takes the item's current index, so the saved order is the
                ' display order. LoadTasks sorts on it within each status.
                Strsql = Strsql & r.Index.ToString() & "','"
                subst = r.SubItems(1).Text.Replace("'", "''")
                Strsql = Strsql & subst & "','"
                subst = r.SubItems(2).Text.Replace("'", "''")
                Strsql = Strsql & subst & "','"
                ' Dates are stored in the RevDate(…, 0) form, and LoadTasks turns them back with
                ' RevDate(…, 1).
                subst = RevDate(r.SubItems(3).Text, 0)
                Strsql = Strsql & subst & "','"
                subst = RevDate(r.SubItems(4).Text, 0)
                Strsql = Strsql & subst & "','"
                subst = r.SubItems(5).Text.Replace("'", "''")
                Strsql = Strsql & subst & "','"
                subst = r.SubItems(6).Text.Replace("'", "''")
                Strsql = Strsql & subst & "','"
                subst = r.SubItems(7).Text.Replace("'", "''")
                ' Checked is stored as the text "True" or "False" in status. LoadTasks sorts on
                ' status, so "False" rows (open tasks) come before completed ones.
                Strsql = Strsql & subst & "','" & r.Checked.ToString() & "','"
                ' Subitem 8 packs three reminder fields: the first character goes to remind, the
                ' second to rembef and the rest to reminday, so "1214" becomes "1", "2", "14". A
                ' value shorter than two characters makes Substring throw, which rolls the
                ' transaction back.
                mydata = r.SubItems(8).Text
                Strsql = Strsql & mydata.Substring(0, 1) & "','"
                Strsql = Strsql & mydata.Substring(1, 1) & "','"
                Strsql = Strsql & mydata.Substring(2) & "','"
                ' ImageIndex is stored as mark, and the Tag of subitem 1 as Sticky.
                Strsql = Strsql & r.ImageIndex.ToString() & "','"
                Strsql = Strsql & r.SubItems(1).Tag & "');"
                Cmd.CommandText = Strsql
                Cmd.ExecuteNonQuery()
            Next
        Catch
            ' A failed insert rolls the node's rows back to what they were, so the next save can
            ' begin its own transaction.
            Cmd.CommandText = "ROLLBACK TRANSACTION;"
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
            Throw
        End Try
        Cmd.CommandText = "COMMIT TRANSACTION;"
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
    End Sub

    Sub LoadTasks(ByVal Ky As String)
        Dim cnt As Integer
        Dim idx As Integer
        MainForm.Lv.Items.Clear()
        MainForm.RText.Clear()

        Dim Cmd As SQLiteCommand
        Cmd = New SQLiteCommand(MyCon)
        Cmd.CommandText = "select * from [Tasks] where [NodeId] = '" & Ky & "' ORDER by [status], [line];"
        Dim Dr As SQLiteDataReader = Cmd.ExecuteReader
        idx = -1
        If Not MainForm.Lv.FocusedItem Is Nothing Then idx = MainForm.Lv.FocusedItem.Index

        ' With no rows, the list stays empty and the title shows the node's path with a no-tasks
        ' message.
        If Not Dr.HasRows Then
            Dr.Close()
            Cmd.Dispose()
            MainForm.Koteret.Text = "מציג " & MainForm.Tv.SelectedNode.FullPath & " - אין משימות, לחץ על הוספת משימה למשימה חדשה"
            Exit Sub
        End If

        Using (Dr)
            While Dr.Read()
                Dim stat As Boolean = Dr.Item("status")
                ' Each row becomes an item plus eight blank subitems, giving indices 0 to 8 for
                ' SetlvItem to fill. cnt is both the new item's index and the running count.
                MainForm.Lv.Items.Add(" ", cnt)
                For i As Integer = 1 To 8
                    MainForm.Lv.Items(cnt).SubItems.Add(" ")
                Next

                ' The three reminder columns are joined back into the single string that
                ' SaveLvItems splits.
                SetlvItem(cnt, stat, Dr.Item("Text"), Dr.Item("Type"), RevDate(Dr.Item("s_date"), 1), RevDate(Dr.Item("E_date"), 1), Dr.Item("Prior"), Dr.Item("File"), Dr.Item("Link"),
                          Dr.Item("Remind") & Dr.Item("RemBef") & Dr.Item("ReminDay"), Dr.Item("Mark"), Dr.Item("Fixid"), Dr.Item("Sticky"))
                cnt += 1
            End While
        End Using
        Cmd.Dispose()
        ' The last item loaded becomes focused and selected.
        MainForm.Lv.Items(cnt - 1).Focused = True
        MainForm.Lv.Items(cnt - 1).Selected = True
        If idx > -1 Then
            If Not MainForm.Tv.SelectedNode Is Nothing Then MainForm.RText.Rtf = LoadRtf(MainForm.Lv.Items(idx).Tag)
        End If
        MainForm.Koteret.Text = "מציג " & MainForm.Tv.SelectedNode.FullPath & " - קיימות " & cnt.ToString() & " משימות"
        MainForm.Summarize()
    End Sub

    ''' <summary>
    ''' Fills list item Ln from one task's values and styles it: completed tasks are struck through
    ''' in grey, and open tasks get the type and priority colours chosen by Params and a red end
    ''' date once it is past.
    ''' </summary>
    Sub SetlvItem(ByVal Ln As Integer, ByVal Stat As Integer, ByVal Text As String, ByVal Tp As String, ByVal sdate As String, ByVal edate As String, ByVal prio As String,
                  ByVal file As String, ByVal link As String, ByVal rm As String, ByVal mark As String, ByVal tg As String, Stick As String)
        Dim tp1 As Integer
        Dim pr1 As Integer
        ' Today's date goes through RevDate(…, 0), the same form saved dates take, so the end-date
        ' test below compares values of the same form.
        Dim td As String = RevDate(DateTime.Today().ToString(), 0)
        MainForm.Lv.Items(Ln).SubItems(1).Text = Text
        MainForm.Lv.Items(Ln).SubItems(2).Text = Tp
        MainForm.Lv.Items(Ln).SubItems(3).Text = sdate
        MainForm.Lv.Items(Ln).SubItems(4).Text = edate
        MainForm.Lv.Items(Ln).SubItems(5).Text = prio
        MainForm.Lv.Items(Ln).SubItems(6).Text = file
        MainForm.Lv.Items(Ln).SubItems(7).Text = link
        MainForm.Lv.Items(Ln).SubItems(8).Text = rm
        MainForm.Lv.Items(Ln).Checked = Stat <> 0
        ' The mark string is converted to an integer image index.
        MainForm.Lv.Items(Ln).ImageIndex = mark
        MainForm.Lv.Items(Ln).Tag = tg
        MainForm.Lv.Items(Ln).SubItems(1).Tag = Stick
        ' A task without an id takes the next value of a counter kept in application settings. The
        ' settings are saved at once, so the counter keeps its new value for later sessions.
        If MainForm.Lv.Items(Ln).Tag = "" Then
            My.Settings.TaskCounter += 1
            My.Settings.Save()
            MainForm.Lv.Items(Ln).Tag = My.Settings.TaskCounter.ToString
        End If

        ' UseItemStyleForSubItems lets the grey colour and the strikeout cover every column of a
        ' completed task.
        If Stat <> 0 Then
            MainForm.Lv.Items(Ln).UseItemStyleForSubItems = True
            MainForm.Lv.Items(Ln).ForeColor = Color.DimGray
            MainForm.Lv.Items(Ln).Font = New Font(MainForm.Lv.Items(Ln).Font, FontStyle.Strikeout)
        Else
            MainForm.Lv.Items(Ln).UseItemStyleForSubItems = False
            ' IndexOf returns -1 when the task's type or priority is not in the current name
            ' array.
            tp1 = Array.IndexOf(Types, Tp)
            pr1 = Array.IndexOf(Prior, prio)
            ' Params(0) and Params(3) switch colouring by type and by priority. Params(2) and
            ' Params(5) choose where it goes: 0 is the type or priority column, 1 is the text
            ' column, and above 1 is the whole row. Priority is applied after type, so it wins
            ' when both apply. A type or priority that is no longer in its table gets no colour.
            If tp1 > -1 AndAlso CType(Params(0), Boolean) AndAlso CType(Params(2), Integer) > 1 Then
                For i As Integer = 0 To 8
                    MainForm.Lv.Items(Ln).SubItems(i).BackColor = ColorTranslator.FromHtml(TypeCol(tp1))
                Next
            End If
            If pr1 > -1 AndAlso CType(Params(3), Boolean) AndAlso CType(Params(5), Integer) > 1 Then
                For i As Integer = 0 To 8
                    MainForm.Lv.Items(Ln).SubItems(i).BackColor = ColorTranslator.FromHtml(PriorCol(pr1))
                Next
            End If

            If tp1 > -1 AndAlso CType(Params(0), Boolean) AndAlso CType(Params(2), Integer) = 0 Then MainForm.Lv.Items(Ln).SubItems(2).BackColor = ColorTranslator.FromHtml(TypeCol(tp1))
            If tp1 > -1 AndAlso CType(Params(0), Boolean) AndAlso CType(Params(2), Integer) = 1 Then MainForm.Lv.Items(Ln).SubItems(1).BackColor = ColorTranslator.FromHtml(TypeCol(tp1))

            If pr1 > -1 AndAlso CType(Params(3), Boolean) AndAlso CType(Params(5), Integer) = 0 Then MainForm.Lv.Items(Ln).SubItems(5).BackColor = ColorTranslator.FromHtml(PriorCol(pr1))
            If pr1 > -1 AndAlso CType(Params(3), Boolean) AndAlso CType(Params(5), Integer) = 1 Then MainForm.Lv.Items(Ln).SubItems(1).BackColor = ColorTranslator.FromHtml(PriorCol(pr1))

            ' The end date turns red when its RevDate(…, 0) form sorts before today's as a string.
            ' Otherwise it takes the start date column's fore colour.
            If RevDate(edate, 0) < td Then MainForm.Lv.Items(Ln).SubItems(4).ForeColor = Color.Red Else MainForm.Lv.Items(Ln).SubItems(4).ForeColor = MainForm.Lv.Items(Ln).SubItems(3).ForeColor

        End If

    End Sub

End Module
