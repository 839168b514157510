''' <summary>
''' 共用變數與函式
''' </summary>
Public Module bmBase
    Public vSQL As String = ""
    Public gCalendar As String = "yyyy/MM/dd"
    Public gUserID As String = ""
    Public gOPDate As String = ""
    Public gLOGFile As String = ""
    Public gERRFile As String = ""
    Public gAmtFmt As String = "#,##0"
    Public goFC As FitsConnection

    ' The program ships in its base language, so a caption translates to itself.
    Public Function _T(ByVal psText As String, ByVal psKey As String) As String
        Return psText
    End Function

    ' Format that also takes VB6's upper-case date letters, such as "MM.DD".
    Public Function FormatFS(ByVal pvValue As Object, ByVal psFmt As String) As String
        If TypeOf pvValue Is Date Then psFmt = psFmt.Replace("D", "d").Replace("Y", "y")
        Return Format(pvValue, psFmt)
    End Function

    ' 一 for Monday to 日 for Sunday.
    Public Function CWeekDay(ByVal pdDate As Date) As String
        Return Mid("一二三四五六日", Weekday(pdDate, FirstDayOfWeek.Monday), 1)
    End Function

    Public Function CVDate(ByVal pvValue As Object) As Date
        Return CDate(pvValue)
    End Function

    ' Writes the current error to gERRFile and the log. It has no On Error of its own, which
    ' would clear Err before it is read.
    Public Sub ErrorProc(ByVal psProcName As String)
        Dim lsMsg As String = psProcName & vbTab & Err.Number & vbTab & Err.Description
        AppendLine(gERRFile, lsMsg)
        WriteLog(lsMsg)
    End Sub

    Public Sub WriteLog(ByVal psMsg As String)
        AppendLine(gLOGFile, psMsg)
    End Sub

    Private Sub AppendLine(ByVal psFile As String, ByVal psMsg As String)
        Try
            IO.File.AppendAllText(psFile, Format(Now, "yyyy/MM/dd HH:mm:ss") & vbTab & psMsg & vbCrLf)
        Catch
        End Try
    End Sub

    Public Sub DoEvents()
        Application.DoEvents()
    End Sub

    ' Passes the captions of the form and of all its controls through _T.
    Public Sub initCaption(ByVal poCtrl As Control, ByVal pbFlag As Boolean)
        poCtrl.Text = _T(poCtrl.Text, "")
        For Each loCtrl As Control In poCtrl.Controls
            initCaption(loCtrl, pbFlag)
        Next
    End Sub

    Public Sub DisplblMsg(ByVal poLabel As Label, ByVal psMsg As String, ByVal piMode As Integer)
        poLabel.Text = psMsg
        poLabel.Refresh()
    End Sub

    Public Function FileExists(ByVal psPath As String) As Boolean
        Return IO.File.Exists(psPath)
    End Function

    ' Shows the text file in a plain read-only window of the program's own, modeless.
    Public Sub OpenTxtFile(ByVal psPath As String)
        Dim loForm As New Form
        Dim loText As New TextBox

        loText.Multiline = True
        loText.ReadOnly = True
        loText.ScrollBars = ScrollBars.Both
        loText.Dock = DockStyle.Fill
        loText.Text = IO.File.ReadAllText(psPath)
        loForm.Controls.Add(loText)
        loForm.Text = psPath
        loForm.Show()
    End Sub
End Module
