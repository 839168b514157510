' Fills two report grids with sales figures per time slot for the entered date and four earlier
' dates, then shows one grid or the other. cmdQryDay_Click walks the rows of fgDayRpt five times,
' once per date. Each pass sends the row's start and end time with the date to CalcTimeSales and
' writes sales into fgDayRpt, and vOut7 plus an average into fgDayRpt2. chkNetSales picks the
' sales amount, chkCalcSum switches to running totals, and chkDispCustPrice picks the visible
' grid, which chkDispCustPrice_CheckedChanged can also swap without querying again.
Partial Public Class fmAP302
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The same slot loop runs five times; only the day column and the date offset change. A change
    ''' to one block must be repeated in the other four, or the columns will disagree.
    ''' </summary>
    Private Sub cmdQryDay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdQryDay.Click
        On Error GoTo ErrHand

        Dim msg As String
        Dim vSales As Object
        Dim i As Object
        Dim cNDate As Object
        Dim i_Day As Object
        Dim vCustCount As Object
        Dim vOut7 As Object
        Dim vTimeB As Object
        Dim vTimeE As Object
        Dim vOut1 As Object
        Dim vOut2 As Object
        Dim vOut6 As Object
        Dim vOut3 As Object
        Dim vOut4 As Object
        Dim vOut5 As Object
        Dim vAmt As Object
        Dim vSumAmt As Object
        Dim vAvg As Object

        msg = ""

        ' Data rows start at index 2, so a grid of two or fewer rows has no time slots to compute
        ' and the handler leaves at once.
        If fgDayRpt.Rows <= 2 Then GoTo ExitSub

        ' The button is hidden while DoEvents lets the UI repaint, so it cannot be clicked again
        ' mid-run. ExitSub shows it again.
        cmdQryDay.Visible = False
        DoEvents()

        i_Day = 1
        ' Column i_Day 1 is the entered date itself; columns 2 and 3 step back one and two days, 4 and 5
        ' one and two weeks.
        cNDate = txtDateE.Text
        ' lblMsg names the date being worked on, so progress shows as each of the five passes
        ' starts.
        msg = _T("計算日期", "") & ":" & Format(cNDate, gCalendar)
        DisplblMsg(lblMsg, msg, 0)
        vSumAmt = 0
        ' Each row's slot start and end times go to CalcTimeSales.
        For i = 2 To fgDayRpt.Rows - 1
            vTimeB = fgDayRpt.Item(i, FGDAYRPT_TIMEB)
            vTimeE = fgDayRpt.Item(i, FGDAYRPT_TIMEE)

            ' Only vOut1, vAmt and vOut7 are read after this call.
            CalcTimeSales(cNDate, vTimeB, vTimeE, vOut1, vOut2, vOut3, vOut4, vOut5, vOut6, vAmt, vCustCount, vOut7)
            ' The choice made here feeds both the running total and the average below.
            If chkNetSales.Checked Then
                vSales = vAmt
            Else
                vSales = vOut1
            End If
            ' vSumAmt is reset for each day, so the running total only adds up that day's slots, top
            ' row to bottom.
            vSumAmt = vSumAmt + vSales
            ' With chkCalcSum checked, each cell holds the total from the first slot through this
            ' one. For example, slots of 100, 250 and 50 show 100, 350 and 400; unchecked they
            ' show 100, 250 and 50.
            If chkCalcSum.Checked Then
                fgDayRpt.Item(i, i_Day) = vSumAmt
            Else
                fgDayRpt.Item(i, i_Day) = vSales
            End If


            ' 取平均客單價  當日營業額 / 當日客數
            If vOut7 = 0 Then
                ' A zero vOut7 would divide by zero, so the average falls back to the slot's own
                ' sales.
                vAvg = vSales
            Else
                ' Rounds half up to two decimals: sales of 1000 over a vOut7 of 3 gives
                ' Int(33333.33 + 0.5) / 100 = 33.33. It uses the slot's own sales, not the running
                ' total, even when chkCalcSum is checked.
                vAvg = Int((vSales * 100) / vOut7 + 0.5) / 100
            End If

            ' fgDayRpt2 sits one row lower than fgDayRpt and gives each day two columns: (i_Day *
            ' 2) - 1 holds vOut7 and i_Day * 2 holds the average. Day 1 uses columns 1 and 2, and
            ' day 5 uses columns 9 and 10.
            fgDayRpt2.Item(i + 1, (i_Day * 2) - 1) = vOut7
            fgDayRpt2.Item(i + 1, i_Day * 2) = vAvg
        Next

        DoEvents()

        i_Day = 2
        ' The date is parsed again from the text box and shifted from there, so each offset counts
        ' from the entered date, not from the previous pass's date.
        cNDate = CVDate(txtDateE.Text)
        cNDate = DateAdd(DateInterval.Day, -1, CDate(cNDate))
        msg = _T("計算日期", "") & ":" & Format(cNDate, gCalendar)
        DisplblMsg(lblMsg, msg, 0)
        vSumAmt = 0
        For i = 2 To fgDayRpt.Rows - 1
            vTimeB = fgDayRpt.Item(i, FGDAYRPT_TIMEB)
            vTimeE = fgDayRpt.Item(i, FGDAYRPT_TIMEE)

            CalcTimeSales(cNDate, vTimeB, vTimeE, vOut1, vOut2, vOut3, vOut4, vOut5, vOut6, vAmt, vCustCount, vOut7)
            If chkNetSales.Checked Then
                vSales = vAmt
            Else
                vSales = vOut1
            End If
            vSumAmt = vSumAmt + vSales
            If chkCalcSum.Checked Then
                fgDayRpt.Item(i, i_Day) = vSumAmt
            Else
                fgDayRpt.Item(i, i_Day) = vSales
            End If


            ' 取平均客單價  當日營業額 / 當日客數
            If vOut7 = 0 Then
                vAvg = vSales
            Else
                vAvg = Int((vSales * 100) / vOut7 + 0.5) / 100
            End If

            fgDayRpt2.Item(i + 1, (i_Day * 2) - 1) = vOut7
            fgDayRpt2.Item(i + 1, i_Day * 2) = vAvg
        Next

        DoEvents()

        i_Day = 3
        cNDate = CVDate(txtDateE.Text)
        cNDate = DateAdd(DateInterval.Day, -2, CDate(cNDate))
        msg = _T("計算日期", "") & ":" & Format(cNDate, gCalendar)
        DisplblMsg(lblMsg, msg, 0)
        vSumAmt = 0
        For i = 2 To fgDayRpt.Rows - 1
            vTimeB = fgDayRpt.Item(i, FGDAYRPT_TIMEB)
            vTimeE = fgDayRpt.Item(i, FGDAYRPT_TIMEE)

            CalcTimeSales(cNDate, vTimeB, vTimeE, vOut1, vOut2, vOut3, vOut4, vOut5, vOut6, vAmt, vCustCount, vOut7)
            If chkNetSales.Checked Then
                vSales = vAmt
            Else
                vSales = vOut1
            End If
            vSumAmt = vSumAmt + vSales
            If chkCalcSum.Checked Then
                fgDayRpt.Item(i, i_Day) = vSumAmt
            Else
                fgDayRpt.Item(i, i_Day) = vSales
            End If


            ' 取平均客單價  當日營業額 / 當日客數
            If vOut7 = 0 Then
                vAvg = vSales
            Else
                vAvg = Int((vSales * 100) / vOut7 + 0.5) / 100
            End If

            fgDayRpt2.Item(i + 1, (i_Day * 2) - 1) = vOut7
            fgDayRpt2.Item(i + 1, i_Day * 2) = vAvg
        Next

        DoEvents()

        i_Day = 4
        cNDate = CVDate(txtDateE.Text)
        ' Offsets of 7 and 14 days land on the same weekday one and two weeks earlier.
        cNDate = DateAdd(DateInterval.Day, -7, CDate(cNDate))
        msg = _T("計算日期", "") & ":" & Format(cNDate, gCalendar)
        DisplblMsg(lblMsg, msg, 0)
        vSumAmt = 0
        For i = 2 To fgDayRpt.Rows - 1
            vTimeB = fgDayRpt.Item(i, FGDAYRPT_TIMEB)
            vTimeE = fgDayRpt.Item(i, FGDAYRPT_TIMEE)

            CalcTimeSales(cNDate, vTimeB, vTimeE, vOut1, vOut2, vOut3, vOut4, vOut5, vOut6, vAmt, vCustCount, vOut7)
            If chkNetSales.Checked Then
                vSales = vAmt
            Else
                vSales = vOut1
            End If
            vSumAmt = vSumAmt + vSales
            If chkCalcSum.Checked Then
                fgDayRpt.Item(i, i_Day) = vSumAmt
            Else
                fgDayRpt.Item(i, i_Day) = vSales
            End If


            ' 取平均客單價  當日營業額 / 當日客數
            If vOut7 = 0 Then
                vAvg = vSales
            Else
                vAvg = Int((vSales * 100) / vOut7 + 0.5) / 100
            End If

            fgDayRpt2.Item(i + 1, (i_Day * 2) - 1) = vOut7
            fgDayRpt2.Item(i + 1, i_Day * 2) = vAvg

        Next

        i_Day = 5
        cNDate = CVDate(txtDateE.Text)
        cNDate = DateAdd(DateInterval.Day, -14, CDate(cNDate))
        msg = _T("計算日期", "") & ":" & Format(cNDate, gCalendar)
        DisplblMsg(lblMsg, msg, 0)
        vSumAmt = 0
        For i = 2 To fgDayRpt.Rows - 1
            vTimeB = fgDayRpt.Item(i, FGDAYRPT_TIMEB)
            vTimeE = fgDayRpt.Item(i, FGDAYRPT_TIMEE)

            CalcTimeSales(cNDate, vTimeB, vTimeE, vOut1, vOut2, vOut3, vOut4, vOut5, vOut6, vAmt, vCustCount, vOut7)
            If chkNetSales.Checked Then
                vSales = vAmt
            Else
                vSales = vOut1
            End If
            vSumAmt = vSumAmt + vSales
            If chkCalcSum.Checked Then
                fgDayRpt.Item(i, i_Day) = vSumAmt
            Else
                fgDayRpt.Item(i, i_Day) = vSales
            End If


            ' 取平均客單價  當日營業額 / 當日客數
            If vOut7 = 0 Then
                vAvg = vSales
            Else
                vAvg = Int((vSales * 100) / vOut7 + 0.5) / 100
            End If

            fgDayRpt2.Item(i + 1, (i_Day * 2) - 1) = vOut7
            fgDayRpt2.Item(i + 1, i_Day * 2) = vAvg
        Next


        ' This matches what chkDispCustPrice_CheckedChanged shows, so after a query the visible
        ' grid follows the check box.
        If chkDispCustPrice.Checked Then
            fgDayRpt2.Visible = True
            fgDayRpt.Visible = False
        Else
            fgDayRpt2.Visible = False
            fgDayRpt.Visible = True
        End If

ExitSub:
        ' Errors while restoring the button are ignored, so leaving the handler cannot raise
        ' again.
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

    ''' <summary>
    ''' Only swaps which grid is visible; both grids keep the figures the last query wrote.
    ''' </summary>
    Private Sub chkDispCustPrice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDispCustPrice.CheckedChanged
        On Error GoTo ErrHand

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
