Imports System.Data.SQLite

' All tests share FileIo's one connection and the main window: they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main window as My.Application does, on a database in a new temporary
''' folder, and adds tasks as MainForm does on TaskEdit's OK.
''' </summary>
Module TestApp
    Public Folder As String

    Function StartNew() As MainForm
        Folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(Folder)
        IO.File.WriteAllText(IO.Path.Combine(Folder, "Gtd.Db"), "")
        Return Restart()
    End Function

    ' Closes every window (MainForm saves and closes the database) and starts again.
    Function Restart() As MainForm
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        Dim m As MainForm = Gtd.My.MyProject.Forms.MainForm
        m.DbName = IO.Path.Combine(Folder, "Gtd")
        m.Show()
        Return m
    End Function

    Sub AddTask(m As MainForm, Teur As String, EndDate As Date, Optional Remind As Boolean = False, Optional Days As Integer = 0)
        Using f As New TaskEdit
            f.Show()
            f.Teur.Text = Teur
            f.EndDate.Value = EndDate
            f.Remind.Checked = Remind
            f.RemindBef.Checked = Days > 0
            f.Days.Value = Days
            m.NewTask(f)
        End Using
    End Sub

    Function Count(Table As String) As Long
        Using Cmd As New SQLiteCommand("SELECT count(*) FROM [" & Table & "]", MyCon)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    Function Stickies() As List(Of Sticky)
        Return Application.OpenForms.OfType(Of Sticky).ToList()
    End Function
End Module
