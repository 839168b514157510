Public Class FormTests
    <Fact>
    Public Sub Start_LoadsSlotsInListNoOrder()
        Using frm As fmAP302 = NewForm()
            Assert.Equal(4, frm.fg0.Rows)
            Assert.Equal({"早餐", "07:00", "11:00"}, {frm.fg0(1, 0), frm.fg0(1, 1), frm.fg0(1, 2)})
            Assert.Equal("午餐", frm.fg0(2, 0))
            Assert.Equal("晚餐", frm.fg0(3, 0))
            ' fgDayRpt: the date caption at row 1, then the slots with TimeB and TimeE in columns 6 and 7.
            Assert.Equal({"早餐", "07:00", "11:00"}, {frm.fgDayRpt(2, 0), frm.fgDayRpt(2, 6), frm.fgDayRpt(2, 7)})
            Assert.Equal("晚餐", frm.fgDayRpt(4, 0))
            Assert.Equal("晚餐", frm.fgDayRpt2(5, 0))
            Assert.Equal(3, frm.TabPage.TabCount)
        End Using
    End Sub

    <Fact>
    Public Sub LogLabels_ShowTheLogInAWindow_SayWhenTheFileIsMissing()
        Using frm As fmAP302 = NewForm()
            Dim lsLog As String = gLOGFile, lsErr As String = gERRFile
            ClickWithDialog(frm.lblDate, Sub(f)
                                             Assert.Equal(lsLog, f.Text)
                                             Assert.Equal(IO.File.ReadAllText(lsLog), f.Controls.OfType(Of TextBox)().Single().Text)
                                         End Sub)
            Assert.Equal("", ErrFile())
            gLOGFile = "missing.log" : gERRFile = "missing.err"
            Raise(frm.lblDate, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal("沒找到檔案:missing.log", frm.lblMsg.Text)
            Raise(frm.lblMode, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal("沒找到檔案:missing.err", frm.lblMsg.Text)
            gLOGFile = lsLog : gERRFile = lsErr
        End Using
    End Sub

    <Fact>
    Public Sub DateBox_DoubleClickPicksADate_ClosedUnpickedKeepsIt()
        Using frm As fmAP302 = NewForm()
            frm.txtDateB.Text = "2026/11/02"
            ClickWithDialog(frm.txtDateB, Sub(f)
                                              Dim loCal As MonthCalendar = f.Controls.OfType(Of MonthCalendar)().Single()
                                              Assert.Equal(#11/2/2026#, loCal.SelectionStart)
                                              Assert.Equal(frm.txtDateB.Font, loCal.Font)
                                              loCal.SetDate(#11/20/2026#)
                                              Raise(loCal, "OnDateSelected", New DateRangeEventArgs(#11/20/2026#, #11/20/2026#))
                                          End Sub)
            Assert.Equal("2026/11/20", frm.txtDateB.Text)
            ClickWithDialog(frm.txtDate, Sub(f) f.Controls.OfType(Of MonthCalendar)().Single().SetDate(#1/1/2020#))
            Assert.Equal(Format(Today.AddDays(-1), "yyyy/MM/dd"), frm.txtDate.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MonthArrows_StepWholeMonthsAcrossTheYearEnd()
        Using frm As fmAP302 = NewForm()
            frm.txtDateB.Text = "2026/12/15" : frm.txtDateE.Text = "2026/12/20"
            Press(frm.cmdRight)
            Assert.Equal({"2027/01/01", "2027/01/31"}, {frm.txtDateB.Text, frm.txtDateE.Text})
            Press(frm.cmdLeft)
            Press(frm.cmdLeft)
            Assert.Equal({"2026/11/01", "2026/11/30"}, {frm.txtDateB.Text, frm.txtDateE.Text})
        End Using
    End Sub

    <Fact>
    Public Sub DayArrows_StepOneDay()
        Using frm As fmAP302 = NewForm()
            frm.txtDate.Text = "2026/03/01"
            Press(frm.cmdLeft_Day)
            Assert.Equal("2026/02/28", frm.txtDate.Text)
            Press(frm.cmdRight_Day)
            Press(frm.cmdRight_Day)
            Assert.Equal("2026/03/02", frm.txtDate.Text)
        End Using
    End Sub
End Class
