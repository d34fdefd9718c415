Option Compare Text

Public Class TypesForm

    ''' <summary>
    ''' 0 = priorities (FileIo.Prior, PriorCol, Params(3) and Params(5)), 1 = types (FileIo.Types,
    ''' TypeCol, Params(0) and Params(2)). Set before the form is shown.
    ''' </summary>
    Public TableType As Integer
    ' The table being edited; FileIo's arrays change only on OK.
    Dim Names As New List(Of String)
    ''' <summary>
    ''' Cols holds one HTML colour name per entry of Names, at the same index.
    ''' </summary>
    Dim Cols As New List(Of String)

    ' טעינת הטבלה בכל הצגה של הטופס
    Private Sub TypesForm_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        ' VisibleChanged also fires on hiding. Reloading on each showing drops edits left without
        ' OK, which matters when one instance is shown again.
        If Not Visible Then Exit Sub
        Dim Sw As String, Pl As String
        Names.Clear()
        Cols.Clear()
        If TableType = 0 Then
            Koteret.Text = "טבלת דחיפויות"
            Names.AddRange(FileIo.Prior)
            Cols.AddRange(FileIo.PriorCol)
            Sw = FileIo.Params(3)
            Pl = FileIo.Params(5)
        Else
            Koteret.Text = "טבלת סוגי משימות"
            Names.AddRange(FileIo.Types)
            Cols.AddRange(FileIo.TypeCol)
            Sw = FileIo.Params(0)
            Pl = FileIo.Params(2)
        End If
        ' Entries without a colour get White, so Cols(i) exists for every name.
        Do While Cols.Count < Names.Count
            Cols.Add("White")
        Loop
        ' The switch is stored as "1" or "0", which VB converts to True or False.
        ColorOn.Checked = CType(Sw, Boolean)
        ' There are three places, so any larger stored value selects the last one.
        Place.SelectedIndex = Math.Min(CInt(Pl), 2)
        Txt.Text = ""
        ShowList()
    End Sub

    Sub ShowList()
        Lst.Items.Clear()
        For i As Integer = 0 To Names.Count - 1
            ' Each item shows its entry's colour as its background.
            Lst.Items.Add(Names(i)).BackColor = ColorTranslator.FromHtml(Cols(i))
        Next
    End Sub

    ' שם ריק או שם עם פסיק אינם מתקבלים, כי הטבלה נשמרת מופרדת בפסיקים
    Function GoodName() As Boolean
        GoodName = Txt.Text <> "" AndAlso Not Txt.Text.Contains(",")
        If Not GoodName Then Beep()
    End Function

    Private Sub Lst_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Lst.SelectedIndexChanged
        If Lst.SelectedItems.Count Then Txt.Text = Lst.SelectedItems(0).Text
    End Sub

    Private Sub AddBt_Click(sender As Object, e As EventArgs) Handles AddBt.Click
        If Not GoodName() Then Exit Sub
        Names.Add(Txt.Text)
        ' Cols has as many items as Names had before the Add, so this appends White at the new
        ' entry's index.
        Cols.Insert(Names.Count - 1, "White")
        ShowList()
    End Sub

    Private Sub RenBt_Click(sender As Object, e As EventArgs) Handles RenBt.Click
        If Lst.SelectedItems.Count = 0 Then
            Beep()
        ElseIf GoodName() Then
            ' A rename keeps the entry's colour.
            Names(Lst.SelectedIndices(0)) = Txt.Text
            ShowList()
        End If
    End Sub

    ' TaskEdit selects the first entry of each table, so the last one stays.
    Private Sub DelBt_Click(sender As Object, e As EventArgs) Handles DelBt.Click
        If Lst.SelectedItems.Count = 0 OrElse Names.Count = 1 Then
            Beep()
            Exit Sub
        End If
        Dim i As Integer = Lst.SelectedIndices(0)
        Names.RemoveAt(i)
        Cols.RemoveAt(i)
        ShowList()
    End Sub

    ' הצבע נשמר כשם צבע של HTML
    Private Sub ColBt_Click(sender As Object, e As EventArgs) Handles ColBt.Click
        If Lst.SelectedItems.Count = 0 Then
            Beep()
            Exit Sub
        End If
        Dim i As Integer = Lst.SelectedIndices(0)
        ' FromHtml reads both colour names such as White and the #RRGGBB values written by ToHtml.
        ColorDialog1.Color = ColorTranslator.FromHtml(Cols(i))
        If ColorDialog1.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        Cols(i) = ColorTranslator.ToHtml(ColorDialog1.Color)
        ShowList()
    End Sub

    ''' <summary>
    ''' The table's switch and place go into that table's own pair of Params slots, and SaveParams
    ''' writes everything at once.
    ''' </summary>
    Private Sub Ok_Click(sender As Object, e As EventArgs) Handles Ok.Click
        Dim Sw As String = IIf(ColorOn.Checked, "1", "0")
        If TableType = 0 Then
            FileIo.Prior = Names.ToArray()
            FileIo.PriorCol = Cols.ToArray()
            FileIo.Params(3) = Sw
            FileIo.Params(5) = Place.SelectedIndex.ToString()
        Else
            FileIo.Types = Names.ToArray()
            FileIo.TypeCol = Cols.ToArray()
            FileIo.Params(0) = Sw
            FileIo.Params(2) = Place.SelectedIndex.ToString()
        End If
        SaveParams()
    End Sub
End Class
