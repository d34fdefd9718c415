Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Module Utils


    Private Const ECM_FIRST As UInteger = &H1500
    Private Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (hWnd As IntPtr, msg As Integer, wParam As Integer, lParam As IntPtr) As Integer

    Private Const EM_SETCUEBANNER As UInteger = (ECM_FIRST + 1)
    Public Declare Function SendMessageW Lib "user32.dll" (ByVal hWnd As Int32, ByVal Msg As Int32, ByVal wParam As Int32, <MarshalAs(UnmanagedType.LPWStr)> ByVal lParam As String) As Int32
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Integer


    ''' <summary>
    ''' These are hit-test codes sent with WM_NCLBUTTONDOWN, so a click acts like one on the caption
    ''' or a border.
    ''' </summary>
    Public Const HTCAPTION As UInteger = &H2
    Public Const WM_NCLBUTTONDOWN As UInteger = &HA1
    Public Const HTRIGHT As UInteger = 11
    Public Const HTLEFT As UInteger = 10
    Public Const HTTOPLEFT As UInteger = 13
    Public Const HTBOTTOMLEFT As UInteger = 16
    Public Const HTTOP As UInteger = 12
    Public Const HTTOPRIGHT As UInteger = 14
    Public Const HTBOTTOM As UInteger = 15
    Public Const HTBOTTOMRIGHT As UInteger = 17


    Public Sub SetWaterMark(tb As TextBox, watermark As String)
        ' A wParam of 1 keeps the hint visible while the box has focus and is empty.
        SendMessageW(CType(tb.Handle, Int32), EM_SETCUEBANNER, 1, watermark)
    End Sub


    Public Sub ChangeInputLanguage(Ng As String)
        For Each sc As InputLanguage In InputLanguage.InstalledInputLanguages
            ' The culture name is uppercased, so Ng must be uppercase to match. The first matching
            ' layout wins; with no match the layout stays unchanged.
            If sc.Culture.Name.ToUpper.StartsWith(Ng) Then
                InputLanguage.CurrentInputLanguage = sc
                Exit For
            End If
        Next
    End Sub

#Region "function RevDate"
    Public Function RevDate(InDate As String, Norm As Integer) As String
        If Norm <> 0 Then
            ' A nonzero Norm reads year, month and day at offsets 0, 5 and 8 and writes
            ' day/month/year; zero does the reverse. Input shorter than 10 characters throws.
            Return InDate.Substring(8, 2) & "/" & InDate.Substring(5, 2) & "/" & InDate.Substring(0, 4)
        Else
            Return InDate.Substring(6, 4) & "/" & InDate.Substring(3, 2) & "/" & InDate.Substring(0, 2)
        End If
    End Function
#End Region

#Region "функции для работы с RichText"
    'Преобразуем единицы измерения из 1/100 дюйма в твипы
    Private Function HundredthInchToTwips(n As Integer) As Integer
        ' There are 1440 twips per inch, so 14.4 per hundredth of an inch; for example, 850
        ' becomes 12240.
        Return Convert.ToInt32(n * 14.4)
    End Function

    'Вспомогательные структуры для работы с RichText
    'Docs:http://msdn.microsoft.com/en-us/library/bb774214%28v=VS.85%29.aspx
    'http://msdn.microsoft.com/en-us/library/bb787883%28VS.85%29.aspx
    Private Structure STRUCT_CHARRANGE
        Public cpMin As Integer 'first character of range (0 for start of doc)
        Public cpMax As Integer 'last character of range (-1 for end of doc)
    End Structure

    Private Structure STRUCT_FORMATRANGE
        Public hdc As IntPtr 'Actual DC to draw on
        Public hdcTarget As IntPtr 'Target DC for determining text formatting
        Public rc As STRUCT_RECT 'Region of the DC to draw to (in twips)
        Public rcPage As STRUCT_RECT 'Region of the whole DC (page size) (in twips)
        Public chrg As STRUCT_CHARRANGE 'Range of text to draw (see earlier declaration)
    End Structure

    Private Structure STRUCT_RECT
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure

    Private Const WM_USER As Integer = &H400
    Private Const EM_FORMATRANGE As Integer = WM_USER + 57

    'Вывод страницы
    Public Function FormatRange(measureOnly As Boolean, ByVal e As PrintPageEventArgs, charFrom As Integer, charTo As Integer, mRc As RectangleF) As Integer
        'Специальная структура с указанием начала и конца печати
        Dim cr As New STRUCT_CHARRANGE()
        cr.cpMin = charFrom
        cr.cpMax = charTo

        'Разделы страницы, рабочий и физический.
        'Преобразование в твипы.
        Dim rc As New STRUCT_RECT()
        rc.top = HundredthInchToTwips(CInt(mRc.Top))
        rc.bottom = HundredthInchToTwips(CInt(mRc.Bottom))
        rc.left = HundredthInchToTwips(CInt(mRc.Left))
        rc.right = HundredthInchToTwips(CInt(mRc.Right))

        Dim rcPage As New STRUCT_RECT()
        rcPage.top = HundredthInchToTwips(CInt(mRc.Top))
        rcPage.bottom = HundredthInchToTwips(CInt(mRc.Bottom))
        rcPage.left = HundredthInchToTwips(CInt(mRc.Left))
        rcPage.right = HundredthInchToTwips(CInt(mRc.Right))

        'Собираем все в структуру для печати
        Dim hdc As IntPtr = e.Graphics.GetHdc()

        Dim fr As New STRUCT_FORMATRANGE()
        fr.chrg = cr
        fr.hdc = hdc
        ' The drawing DC also serves as the formatting target, so line breaks follow the printer's
        ' metrics.
        fr.hdcTarget = hdc
        fr.rc = rc
        fr.rcPage = rcPage

        'Ставим перо
        Dim wParam As Integer
        ' A wParam of 0 only measures how much text fits; a nonzero value also draws it onto the
        ' DC.
        wParam = If(measureOnly, 0, 1)

        'Едем на данные
        Dim lParam As IntPtr
        ' This unmanaged block must be freed after both sends.
        lParam = Marshal.AllocCoTaskMem(Marshal.SizeOf(fr))
        Marshal.StructureToPtr(fr, lParam, False)

        'Отправляем все в пейнтер и получаем индекс символа на котором закончили вывод
        Dim res As Integer
        ' EM_FORMATRANGE returns the index of the first character that did not fit, so the caller
        ' passes it back as charFrom for the next page.
        res = SendMessage(MainForm.RText.Handle, EM_FORMATRANGE, wParam, lParam)

        'Освобождаем память DC
        SendMessage(MainForm.RText.Handle, EM_FORMATRANGE, 0, CType(0, IntPtr))

        'Очищение
        Marshal.FreeCoTaskMem(lParam)
        e.Graphics.ReleaseHdc(hdc)

        Return res
    End Function

#End Region
End Module
