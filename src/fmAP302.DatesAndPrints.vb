Partial Public Class fmAP302
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 選擇日期: a calendar opens on the box's date; a picked day goes into the box in gCalendar.
    ''' Closed unpicked, the box keeps its date.
    ''' </summary>
    Private Sub txtDate_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateB.DoubleClick, txtDateE.DoubleClick, txtDate.DoubleClick
        On Error GoTo ErrHand
        Dim loForm As New Form
        Dim loCal As New MonthCalendar

        loCal.MaxSelectionCount = 1
        loCal.SetDate(CVDate(sender.Text))
        AddHandler loCal.DateSelected, AddressOf calDate_DateSelected
        loCal.Font = sender.Font
        loForm.Controls.Add(loCal)
        loForm.FormBorderStyle = FormBorderStyle.FixedDialog
        loForm.StartPosition = FormStartPosition.CenterParent
        loForm.ClientSize = loCal.Size
        loForm.Text = _T("選擇日期", "")
        If loForm.ShowDialog(Me) = DialogResult.OK Then
            sender.Text = Format(loCal.SelectionStart, gCalendar)
        End If

ExitSub:
        On Error Resume Next
        loForm.Dispose()
        Exit Sub
ErrHand:
        ErrorProc("txtDate_DoubleClick") : Resume ExitSub
        Resume Next
    End Sub

    ' A picked day closes the calendar.
    Private Sub calDate_DateSelected(ByVal sender As System.Object, ByVal e As DateRangeEventArgs)
        CType(sender, MonthCalendar).FindForm().DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' The range becomes the whole month before (cmdLeft) or after (cmdRight) txtDateB's month.
    ''' </summary>
    Private Sub cmdLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeft.Click, cmdRight.Click
        On Error GoTo ErrHand
        Dim ldDate As Date = CVDate(txtDateB.Text)

        ldDate = DateSerial(Year(ldDate), Month(ldDate) + IIf(sender Is cmdLeft, -1, 1), 1)
        txtDateB.Text = Format(ldDate, gCalendar)
        ' Day 0 of the next month is the last day of this one.
        txtDateE.Text = Format(DateSerial(Year(ldDate), Month(ldDate) + 1, 0), gCalendar)

ExitSub:
        On Error Resume Next
        Exit Sub
ErrHand:
        ErrorProc("cmdLeft_Click") : Resume ExitSub
        Resume Next
    End Sub

    ''' <summary>
    ''' txtDate one day back (cmdLeft_Day) or forward (cmdRight_Day).
    ''' </summary>
    Private Sub cmdLeft_Day_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeft_Day.Click, cmdRight_Day.Click
        On Error GoTo ErrHand

        txtDate.Text = Format(DateAdd(DateInterval.Day, IIf(sender Is cmdLeft_Day, -1, 1), CVDate(txtDate.Text)), gCalendar)

ExitSub:
        On Error Resume Next
        Exit Sub
ErrHand:
        ErrorProc("cmdLeft_Day_Click") : Resume ExitSub
        Resume Next
    End Sub

    ''' <summary>
    ''' 單日時段分析表: a row a slot of fg0 with its revenue, guests and share of the day, then the
    ''' total row. The day runs from the first slot's start to the last slot's end, as cmdPrint's
    ''' total row.
    ''' </summary>
    Private Sub cmdPrint_Day_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint_Day.Click
        On Error GoTo ErrHand
        Dim ldDate As Date
        Dim vHeader As String, vLine As String
        Dim vTimeStart, vTimeEnd As Object
        Dim ll_i As Integer

        ldDate = CVDate(txtDate.Text)
        Cursor = Cursors.WaitCursor

        Dim frmPrintForm As New frmPrint
        Call frmPrintForm.ResetPage(5)
        frmPrintForm.fvHeader = _T("單日時段分析表", "") & FormatFS(ldDate, "yyyyMMdd") & "(" & CWeekDay(ldDate) & ")"
        frmPrintForm.fvProgID = "BK0302"
        Call frmPrintForm.AddFGLine(frmPrintForm.fvHeader)

        frmPrintForm.vsp.TableSep = "#;"
        Call frmPrintForm.vsp.StartDoc()
        vHeader = "^1400#^1400#>1400#^1000#>1000;"
        vLine = _T("時段", "") & "#" & _T("時間", "") & "#" & _T("營業額 ", "") & "#" & _T("客數", "") & "#" & _T("比例", "") & ";"
        Call frmPrintForm.vsp.AddTable(vHeader, "", vLine)
        Call frmPrintForm.AddFGLine(vLine)

        ' An empty fg0 has no Item(1, 1): that raises an error, as in cmdPrint.
        vTimeStart = fg0.Item(1, 1)
        vTimeEnd = fg0.Item(fg0.Rows - 1, 2)
        For ll_i = 1 To fg0.Rows - 1
            vLine = MakeDayLine(ldDate, fg0.Item(ll_i, 0), fg0.Item(ll_i, 1), fg0.Item(ll_i, 2), vTimeStart, vTimeEnd)
            Call frmPrintForm.vsp.AddTable(vHeader, "", vLine)
            Call frmPrintForm.AddFGLine(vLine)
        Next
        vLine = MakeDayLine(ldDate, _T("合計", ""), vTimeStart, vTimeEnd, vTimeStart, vTimeEnd)
        Call frmPrintForm.vsp.AddTable(vHeader, "", vLine)
        Call frmPrintForm.AddFGLine(vLine)

        Call frmPrintForm.vsp.EndDoc()
        Call frmPrintForm.ShowDialog()
        frmPrintForm.Dispose()

ExitSub:
        On Error Resume Next
        Cursor = Cursors.Default
        Exit Sub
ErrHand:
        ErrorProc("cmdPrint_Day_Click") : Resume ExitSub
        Resume Next
    End Sub

    ' One row of 單日時段分析表: name#time#revenue#guests#share;
    Private Function MakeDayLine(ByVal pdDate As Date, ByVal pvName As Object, ByVal pvTimeB As Object, ByVal pvTimeE As Object, _
            ByVal pvTimeStart As Object, ByVal pvTimeEnd As Object) As String
        Dim vAmt, vCustCount, vRate As Object

        Call MakeTimeSales(pdDate, pvTimeB, pvTimeE, pvTimeStart, pvTimeEnd, vAmt, vCustCount, vRate)
        Return pvName & "#" & pvTimeB & "-" & pvTimeE & "#" & FormatFS(vAmt, gAmtFmt) & "#" & vCustCount & "#" & Format(vRate, "0.00") & "%;"
    End Function

    ''' <summary>
    ''' 列印: the grid that 5日時段查詢 shows, a printed row a grid row.
    ''' </summary>
    Private Sub cmdPrintDay1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintDay1.Click
        On Error GoTo ErrHand
        Dim loGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic = fgDayRpt
        Dim vHeader As String = "", vLine As String
        Dim ll_r, ll_c As Integer

        If chkDispCustPrice.Checked Then loGrid = fgDayRpt2
        Cursor = Cursors.WaitCursor

        Dim frmPrintForm As New frmPrint
        Call frmPrintForm.ResetPage(loGrid.Cols)
        frmPrintForm.fvHeader = _T("5日時段查詢", "")
        frmPrintForm.fvProgID = "BK0302"
        frmPrintForm.vsp.TableSep = "#;"
        Call frmPrintForm.vsp.StartDoc()
        For ll_c = 0 To loGrid.Cols - 1
            vHeader = vHeader & "^1200#"
        Next
        For ll_r = 0 To loGrid.Rows - 1
            vLine = ""
            For ll_c = 0 To loGrid.Cols - 1
                vLine = vLine & loGrid(ll_r, ll_c) & "#"
            Next
            Call frmPrintForm.vsp.AddTable(vHeader, "", vLine)
            Call frmPrintForm.AddFGLine(vLine)
        Next

        Call frmPrintForm.vsp.EndDoc()
        Call frmPrintForm.ShowDialog()
        frmPrintForm.Dispose()

ExitSub:
        On Error Resume Next
        Cursor = Cursors.Default
        Exit Sub
ErrHand:
        ErrorProc("cmdPrintDay1_Click") : Resume ExitSub
        Resume Next
    End Sub
End Class
