Option Compare Text

Public Class TaskEdit

    ''' <summary>
    ''' Zero means add mode and anything else means edit mode. The two texts are used only in edit
    ''' mode, to preselect entries by exact text.
    ''' </summary>
    Public _oper As Integer
    Public _TpTxt As String
    Public _PrTxt As String

    Public WriteOnly Property TpTxt() As String
        Set(ByVal value As String)
            _TpTxt = value
        End Set
    End Property

    Public WriteOnly Property PrTxt() As String
        Set(ByVal value As String)
            _PrTxt = value
        End Set
    End Property

    Public Property MyOper() As Integer
        Set(ByVal value As Integer)
            _oper = value
        End Set
        Get
            Return _oper
        End Get
    End Property

    ' פונקציה לאתחול

    Private Sub TaskEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Priority טעינת הטבלאות הקיימות ב
        For Each rec In FileIo.Prior
            Prior.Items.Add(rec)
        Next
        ' types טעינת הטבלאות הקיימות ב
        For Each rec In FileIo.Types
            Type.Items.Add(rec)
        Next
        ' בדיקה האם מצב הוספה או מצב עדכון 
        ' 0 - מצב הוספה
        ' <> 0 מצב עדכון
        If _oper <> 0 Then
            ' מצב עדכון
            Koteret.Text = "עריכת משימה"
            Pic.Image = My.Resources.ResourceManager.GetObject("TaskEd")
            Perut.Text = "עריכה של פרטי המשימה הנוכחית"
            ' מילוי ב+בו המצבים של הטבלאות השונות
            Dim ind As Integer
            ind = Type.FindStringExact(_TpTxt)
            ' FindStringExact gives -1 when the text is not in the list, and that leaves the list
            ' with no selection.
            Type.SelectedIndex = ind
            ind = Prior.FindStringExact(_PrTxt)
            Prior.SelectedIndex = ind
        Else
            ' מצב הוספה
            Koteret.Text = "הוספת משימה"
            Pic.Image = My.Resources.ResourceManager.GetObject("TaskNew")
            Perut.Text = "הוספה של משימה חדשה"
            ' תאריך סיום אמור להיות חודש קדימה
            EndDate.Value = EndDate.Value.AddMonths(1)
            ' מול הראשון types - ו Priority אתחול רשימת ה
            Prior.SelectedIndex = 0
            ' Index 0 needs at least one entry in each table, for Prior above as well as for Type.
            Type.SelectedIndex = 0
        End If
    End Sub

    ' פונקציה להצגה וטיפול בכפתור אישור

    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok.Click
        ' The Ok button's own DialogResult is OK, and that is set before this handler runs. An
        ' empty description overrides it with Cancel, so the dialog closes as cancelled, with a
        ' beep. Only an exact empty string counts as empty.
        If Teur.Text = "" Then
            ' לא הוכנסו פרטים אמורים
            DialogResult = Windows.Forms.DialogResult.Cancel
            Beep()
        Else
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ' פונקציה להצגה וטיפול בכפתור ביטול

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ' פונקציה להצגה וטיפול בעדכון הטבלה של העדיפויות

    Private Sub PriorWin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PriorWin.Click
        ' טעינת הטבלה הרלוונטית
        TypesForm.TableType = 0
        ' הצגת הטופס
        TypesForm.ShowDialog()
        ' שימור הבחירה הנוכחית
        Dim ind As Integer
        ' The index is read before Clear, which resets it to -1. It is restored by position, not
        ' by text, so it selects whatever entry now sits there, or the last one when the list got
        ' shorter.
        ind = Prior.SelectedIndex
        ' ריענון תוכן הרשימה העליונה 
        Prior.Items.Clear()
        For Each rec In FileIo.Prior
            Prior.Items.Add(rec)
        Next
        ' החזרת הבחירה שנשמרה
        Prior.SelectedIndex = Math.Min(ind, Prior.Items.Count - 1)
    End Sub

    ' פונקציה להצגה וטיפול בעדכון הטבלה של סוגי המשימות

    Private Sub TypeWin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypeWin.Click
        ' types טעינת הטבלה הרלוונטית 
        TypesForm.TableType = 1
        ' הצגת הטופס
        TypesForm.ShowDialog()
        ' שימור הבחירה הנוכחית
        Dim ind As Integer
        ' As for Prior, the index is read before Clear and restored by position.
        ind = Type.SelectedIndex
        ' ריענון תוכן הרשימה העליונה
        Type.Items.Clear()
        For Each rec In FileIo.Types
            Type.Items.Add(rec)
        Next
        ' החזרת הבחירה שנשמרה
        Type.SelectedIndex = Math.Min(ind, Type.Items.Count - 1)
    End Sub

    ' טיפול בשפת ההקלדה במעבר בין השדות

    Private Sub Teur_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Teur.GotFocus
        ' מעבר לעברית בעריכת שדה תאור המשימה
        Utils.ChangeInputLanguage("HE")
    End Sub

    Private Sub Teur_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Teur.LostFocus
        ' החזרת השפה לאנגלית
        Utils.ChangeInputLanguage("EN")
    End Sub

    Private Sub File_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles File.GotFocus
        Utils.ChangeInputLanguage("EN")
    End Sub

    Private Sub Link_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Link.GotFocus
        Utils.ChangeInputLanguage("EN")
    End Sub

    ' פונקציה לטיפול בצירוף קובץ

    Private Sub FileWin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileWin.Click
        ' This is MainForm's dialog, seeded with the current path. The field keeps its text unless
        ' OK is chosen.
        MainForm.OpenFileDialog1.FileName = File.Text
        If MainForm.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            File.Text = MainForm.OpenFileDialog1.FileName
        End If
    End Sub

    ' פונקציה לטיפול בתזכורת לפני יום סיום משימה

    Private Sub RemindBef_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemindBef.CheckedChanged
        ' Unchecking sets the day count to zero and locks it.
        If RemindBef.Checked = False Then
            Days.Text = 0
            Days.Enabled = False
        Else
            Days.Enabled = True
        End If
    End Sub
End Class
