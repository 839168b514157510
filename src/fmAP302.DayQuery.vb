Partial Public Class fmAP302
    Inherits System.Windows.Forms.Form

    Private Sub cmdQryDay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdQryDay.Click
        On Error GoTo ErrHand

        Dim sql As String
        Dim msg As String
        Dim dTmp As Object
        Dim i As Object
        Dim cNDate As Object
        Dim i_Day As Object
        Dim ld As Object
        Dim lj As Object
        Dim xF As Object
        Dim xG As Object
        Dim xX As Object
        Dim xB As Object
        Dim xM As Object
        Dim xI As Object
        Dim xJ As Object
        Dim xL As Object
        Dim xN As Object
        Dim Ndays As Object
        Dim pre_j As Object

        msg = ""
        sql = ""

        ' Data rows start at row 2, so a grid with only its header rows has nothing to compute.
        If fgDayRpt.Rows <= 2 Then GoTo ExitSub

        ' The button is hidden while DoEvents lets the UI repaint, so it cannot be clicked again
        ' mid-run. ExitSub shows it again.
        cmdQryDay.Visible = False
        DoEvents()

        i_Day = 1
        ' Column i_Day 1 is the entered date itself; columns 2 and 3 step back one and two days, 4 and 5
        ' one and two weeks.
        cNDate = txtDateE.Text
        msg = _T("計算日期", "") & ":" & Format(cNDate, gCalendar)
        DisplblMsg(lblMsg, msg, 0)
        Ndays = 0
        ' Each row's columns 6 and 7 are passed to CalcTimeSales as xF and xG for that row's slot.
        For i = 2 To fgDayRpt.Rows - 1
            xF = fgDayRpt.Item(i, 6)
            xG = fgDayRpt.Item(i, 7)

            CalcTimeSales(cNDate, xF, xG, xX, xB, xI, xJ, xL, xM, xN, ld, lj)
            If chkNetSales.Checked Then
                dTmp = xN
            Else
                dTmp = xX
            End If
            ' Ndays is reset for each day, so the running total only adds up that day's slots, top
            ' row to bottom.
            Ndays = Ndays + dTmp
            ' With running totals on, only the sales grid is cumulative. The average below still
            ' uses this slot's own value.
            If chkCalcSum.Checked Then
                fgDayRpt.Item(i, i_Day) = Ndays
            Else
                fgDayRpt.Item(i, i_Day) = dTmp
            End If


            ' 取平均客單價  當日營業額 / 當日客數
            If lj = 0 Then
                ' With no customers, the slot's sales value is shown as the average, which avoids
                ' dividing by zero.
                pre_j = dTmp
            Else
                ' Rounds half up to 2 decimals. For example, 1000 / 3 gives Int(33333.33 + 0.5) /
                ' 100 = 333.33.
                pre_j = Int((dTmp * 100) / lj + 0.5) / 100
            End If

            ' fgDayRpt2 sits one row lower than fgDayRpt and has two columns per day: 2n-1 for
            ' customers and 2n for the average. Day 3 uses columns 5 and 6.
            fgDayRpt2.Item(i + 1, (i_Day * 2) - 1) = lj
            fgDayRpt2.Item(i + 1, i_Day * 2) = pre_j
        Next

        DoEvents()

        i_Day = 2
        cNDate = CVDate(txtDateE.Text)
        ' Each day's date is rebuilt from the text box, not from the previous day's value.
        cNDate = DateAdd(DateInterval.Day, -1, CDate(cNDate))
        msg = _T("計算日期", "") & ":" & Format(cNDate, gCalendar)
        DisplblMsg(lblMsg, msg, 0)
        Ndays = 0
        For i = 2 To fgDayRpt.Rows - 1
            xF = fgDayRpt.Item(i, 6)
            xG = fgDayRpt.Item(i, 7)

            CalcTimeSales(cNDate, xF, xG, xX, xB, xI, xJ, xL, xM, xN, ld, lj)
            If chkNetSales.Checked Then
                dTmp = xN
            Else
                dTmp = xX
            End If
            Ndays = Ndays + dTmp
            If chkCalcSum.Checked Then
                fgDayRpt.Item(i, i_Day) = Ndays
            Else
                fgDayRpt.Item(i, i_Day) = dTmp
            End If


            ' 取平均客單價  當日營業額 / 當日客數
            If lj = 0 Then
                pre_j = dTmp
            Else
                pre_j = Int((dTmp * 100) / lj + 0.5) / 100
            End If

            fgDayRpt2.Item(i + 1, (i_Day * 2) - 1) = lj
            fgDayRpt2.Item(i + 1, i_Day * 2) = pre_j
        Next

        DoEvents()

        i_Day = 3
        cNDate = CVDate(txtDateE.Text)
        cNDate = DateAdd(DateInterval.Day, -2, CDate(cNDate))
        msg = _T("計算日期", "") & ":" & Format(cNDate, gCalendar)
        DisplblMsg(lblMsg, msg, 0)
        Ndays = 0
        For i = 2 To fgDayRpt.Rows - 1
            xF = fgDayRpt.Item(i, 6)
            xG = fgDayRpt.Item(i, 7)

            CalcTimeSales(cNDate, xF, xG, xX, xB, xI, xJ, xL, xM, xN, ld, lj)
            If chkNetSales.Checked Then
                dTmp = xN
            Else
                dTmp = xX
            End If
            Ndays = Ndays + dTmp
            If chkCalcSum.Checked Then
                fgDayRpt.Item(i, i_Day) = Ndays
            Else
                fgDayRpt.Item(i, i_Day) = dTmp
            End If


            ' 取平均客單價  當日營業額 / 當日客數
            If lj = 0 Then
                pre_j = dTmp
            Else
                pre_j = Int((dTmp * 100) / lj + 0.5) / 100
            End If

            fgDayRpt2.Item(i + 1, (i_Day * 2) - 1) = lj
            fgDayRpt2.Item(i + 1, i_Day * 2) = pre_j
        Next

        DoEvents()

        i_Day = 4
        cNDate = CVDate(txtDateE.Text)
        cNDate = DateAdd(DateInterval.Day, -7, CDate(cNDate))
        msg = _T("計算日期", "") & ":" & Format(cNDate, gCalendar)
        DisplblMsg(lblMsg, msg, 0)
        Ndays = 0
        For i = 2 To fgDayRpt.Rows - 1
            xF = fgDayRpt.Item(i, 6)
            xG = fgDayRpt.Item(i, 7)

            CalcTimeSales(cNDate, xF, xG, xX, xB, xI, xJ, xL, xM, xN, ld, lj)
            If chkNetSales.Checked Then
                dTmp = xN
            Else
                dTmp = xX
            End If
            Ndays = Ndays + dTmp
            If chkCalcSum.Checked Then
                fgDayRpt.Item(i, i_Day) = Ndays
            Else
                fgDayRpt.Item(i, i_Day) = dTmp
            End If


            ' 取平均客單價  當日營業額 / 當日客數
            If lj = 0 Then
                pre_j = dTmp
            Else
                pre_j = Int((dTmp * 100) / lj + 0.5) / 100
            End If

            fgDayRpt2.Item(i + 1, (i_Day * 2) - 1) = lj
            fgDayRpt2.Item(i + 1, i_Day * 2) = pre_j

        Next

        i_Day = 5
        cNDate = CVDate(txtDateE.Text)
        cNDate = DateAdd(DateInterval.Day, -14, CDate(cNDate))
        msg = _T("計算日期", "") & ":" & Format(cNDate, gCalendar)
        DisplblMsg(lblMsg, msg, 0)
        Ndays = 0
        For i = 2 To fgDayRpt.Rows - 1
            xF = fgDayRpt.Item(i, 6)
            xG = fgDayRpt.Item(i, 7)

            CalcTimeSales(cNDate, xF, xG, xX, xB, xI, xJ, xL, xM, xN, ld, lj)
            If chkNetSales.Checked Then
                dTmp = xN
            Else
                dTmp = xX
            End If
            Ndays = Ndays + dTmp
            If chkCalcSum.Checked Then
                fgDayRpt.Item(i, i_Day) = Ndays
            Else
                fgDayRpt.Item(i, i_Day) = dTmp
            End If


            ' 取平均客單價  當日營業額 / 當日客數
            If lj = 0 Then
                pre_j = dTmp
            Else
                pre_j = Int((dTmp * 100) / lj + 0.5) / 100
            End If

            fgDayRpt2.Item(i + 1, (i_Day * 2) - 1) = lj
            fgDayRpt2.Item(i + 1, i_Day * 2) = pre_j
        Next


        ' Shows only the grid the checkbox selects, as chkDispCustPrice_CheckedChanged does.
        If chkDispCustPrice.Checked Then
            fgDayRpt2.Visible = True
            fgDayRpt.Visible = False
        Else
            fgDayRpt2.Visible = False
            fgDayRpt.Visible = True
        End If

ExitSub:
        ' Errors are ignored here so that restoring the button cannot jump back into the error
        ' handler.
        On Error Resume Next
        cmdQryDay.Visible = True
        Exit Sub

ErrHand:
        ' After the error is reported, control goes to ExitSub so the button always comes
        ' back.
        ErrorProc("cmdQryDay_Click")
        GoTo ExitSub
        Resume Next
    End Sub

    Private Sub chkDispCustPrice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDispCustPrice.CheckedChanged
        On Error GoTo ErrHand

        Dim sql As String
        Dim msg As String

        msg = ""
        sql = ""

        ' Only one of the two grids is visible at a time.
        If chkDispCustPrice.Checked Then
            fgDayRpt2.Visible = True
            fgDayRpt.Visible = False
        Else
            fgDayRpt2.Visible = False
            fgDayRpt.Visible = True
        End If

ExitSub:
        On Error Resume Next
        Exit Sub

ErrHand:
        ErrorProc("chkDispCustPrice_CheckedChanged")
        GoTo ExitSub
        Resume Next
    End Sub
End Class
