' Builds time-slot sales reports from the per-day figures that bmBK3.CalcTimeSales returns. One
' function packs a week of customer counts and revenue into a "#"-delimited string with seven
' Monday-first slots. Another expresses one time window's revenue as a percentage of a base
' window. A button handler prints a per-day table of every configured slot, with totals, to a
' preview form. Each routine routes errors through ErrorProc and then leaves through its ExitProc
' label.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports VSPrinter8Lib

Partial Public Class fmAP302
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns fourteen fields, a customer count and then formatted revenue for each weekday from
    ''' Monday to Sunday; days outside pvDateB..pvDateE are filled with "0#" pairs. For example, if
    ''' pvDateB is a Wednesday, vWeekDay is 3, so two zero pairs come first.
    ''' </summary>
    Private Function MakeTimeRptStr(ByVal pvDateB, ByVal pvDateE, _
            ByVal pvTimeB, ByVal pvTimeE, _
            ByRef pvLastRptDate) As String
        Dim vDay As Object, vWeekDay As Object, vRestDay As Object
        Dim vDate As Object
        Dim vOut1, vOut2, vOut3, vOut4, vOut5, vOut6 As Object
        Dim vAmt, vCustCount, vOut7 As Object

        On Error GoTo ErrHand
        Dim vResult As String = ""
        Dim vData As String = ""
        ' The empty string is what the caller gets if an error occurs before the data is complete.
        MakeTimeRptStr = vResult

        vWeekDay = Weekday(pvDateB, FirstDayOfWeek.Monday)
        For vDay = 1 To vWeekDay - 1
            vData = vData & "0#"   '客數
            vData = vData & "0#"   '營收
        Next
        vDate = pvDateB
        ' Stops at Sunday or once the next date passes pvDateE; Exit For leaves vDay on the last
        ' day reported.
        For vDay = vWeekDay To 7
            Call bmBK3.CalcTimeSales(vDate, _
                pvTimeB, pvTimeE, vOut1, vOut2, vOut3, vOut4, vOut5, vOut6, vAmt, vCustCount, vOut7)
            ' vOut1 is reused only to hold the formatted amount; the other outputs are not used.
            vOut1 = bmBase.FormatFS(vAmt, "#,##0")
            vData = vData & vCustCount & "#"     '客數
            vData = vData & vOut1 & "#"     '營收
            vDate = DateAdd(DateInterval.Day, 1, CDate(vDate))
            If vDate > pvDateE Then Exit For
        Next
        ' After Exit For on day 5, this pads days 6 and 7. When the loop runs to Sunday, vDay is
        ' 8, so nothing is padded.
        For vRestDay = vDay + 1 To 7
            vData = vData & "0#"   '客數
            vData = vData & "0#"   '營收
        Next
        ' Hands back the day after the last one reported, so a caller can start the next week from
        ' it.
        pvLastRptDate = vDate

        vResult = vData
ExitProc:
        On Error Resume Next
        MakeTimeRptStr = vResult
        Exit Function
ErrHand:
        ErrorProc("MakeTimeRptStr")
        Resume ExitProc
    End Function

    ''' <summary>
    ''' Calls CalcTimeSales twice for the same date: first over pvTimeStart..pvTimeEnd to get the
    ''' base, then over pvTimeB..pvTimeE for the reported amount and customer count.
    ''' </summary>
    Private Function MakeTimeSales(ByVal pvDate, _
            ByVal pvTimeB, ByVal pvTimeE, ByVal pvTimeStart, ByVal pvTimeEnd, _
            ByRef pvCheckAmt, ByRef pvCustCount, ByRef pvRate) As Boolean
        Dim vOut1 As Object, vOut2 As Object, vOut3 As Object
        Dim vOut4 As Object, vOut5 As Object, vOut6 As Object
        Dim vAmt As Object, vCustCnt As Object, vOut7 As Object
        Dim vDate As Object, vBaseAmt As Object

        On Error GoTo ErrHand
        Dim vResult As Boolean = False

        vDate = pvDate
        Call bmBK3.CalcTimeSales(vDate, _
                pvTimeStart, pvTimeEnd, vOut1, vOut2, _
                vOut3, vOut4, vOut5, vOut6, vAmt, vCustCnt, vOut7)
        vBaseAmt = vAmt

        Call bmBK3.CalcTimeSales(vDate, _
                pvTimeB, pvTimeE, vOut1, vOut2, _
                vOut3, vOut4, vOut5, vOut6, vAmt, vCustCnt, vOut7)
        pvCheckAmt = vAmt
        pvCustCount = vCustCnt
        ' A zero base yields a rate of 0 instead of a division error.
        If vBaseAmt = 0 Then
            pvRate = 0
        Else
            ' Gives a percentage rounded to two decimals. For example, 1 against 3 gives 3333.33,
            ' which plus 0.5 truncates to 3333, so the rate is 33.33.
            pvRate = Int(vAmt * 10000 / vBaseAmt + 0.5) / 100
        End If

        ' Returns True only if both calculations finished; on an error the ByRef outputs may
        ' already be partly set.
        vResult = True
ExitProc:
        On Error Resume Next
        MakeTimeSales = vResult
        Exit Function
ErrHand:
        ErrorProc("MakeTimeSales")
        Resume ExitProc
    End Function

    ''' <summary>
    ''' Numbers are Monday-first, matching Weekday with FirstDayOfWeek.Monday, so 7 maps to the
    ''' Sunday character; anything outside 1..7 gives an empty string.
    ''' </summary>
    Private Function ChineseNum(ByVal pvNum As Integer) As String
        On Error Resume Next
        Select Case pvNum
            Case 1 : ChineseNum = _T("一", "")
            Case 2 : ChineseNum = _T("二", "")
            Case 3 : ChineseNum = _T("三", "")
            Case 4 : ChineseNum = _T("四", "")
            Case 5 : ChineseNum = _T("五", "")
            Case 6 : ChineseNum = _T("六", "")
            Case 7 : ChineseNum = _T("日", "")
            Case Else : ChineseNum = ""
        End Select
    End Function

    Private Sub cmdPrintTM88_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles cmdPrintTM88.Click
        Dim vOut4 As Object, vDate As Object, vSumCust As Decimal
        Dim vSumAmt As Decimal, vOut1 As Decimal
        Dim vCustCount As Object, vOut2 As Decimal, vOut6 As Decimal, vOut7 As Decimal
        Dim vOut5 As Decimal, vAmt As Decimal
        Dim vTimeName, vTimeB, vTimeE As Object
        Dim vOut3 As Decimal
        Dim vColFmt, vColHead As Object
        Dim vAvg As Decimal
        Dim rsTime As FitsRS
        Dim vStr As Object

        On Error GoTo ErrHand
        Dim vResult As String = ""
        Dim vData As String = ""
        Dim vDateB, vDateE As Date
        Dim vLength As Integer
        Dim frmPrint As frmVSPBlank

        ' The cursor is restored at ExitProc on both the normal and the error path.
        Me.Cursor = Cursors.WaitCursor

        vLength = 10
        vDateB = CVDate(txtDateB.Text)
        vDateE = CVDate(txtDateE.Text)

        vStr = GetSetting("AP7", "KP", "CPrinter", "")
        frmPrint = New frmVSPBlank
        ' If the saved printer is not installed, the preview form's default device stays in use.
        If frmPrint.IsPrinterInstalled(vStr) = False Then
        Else
            frmPrint.vsp.Device = vStr
        End If
        frmPrint.fvProgID = App.EXEName

        '列印主體
        vStr = _T("時段分析表", "") & _
                FormatFS(vDateB, gCalendar) & "-" & _
                FormatFS(vDateE, gCalendar)
        frmPrint.fvHeader = vStr

        frmPrint.ResetPage(vLength, "")
        With frmPrint.vsp      '開始列印
            .StartDoc()
            '將所有的訊息印到Line陣列中
            .TableSep = "#;"

            .LineSpacing = 110
            .SpaceBefore = 70
            .TextAlign = TextAlignSettings.taCenterBottom
            .FontSize = 10
            .FontBold = True
            vStr = _T(" 時段分析表", "")
            .Paragraph = vStr
            frmPrint.AddFGLine(vStr)
            '印出起始/截止日期
            vStr = _T("日期", "") & ":" & _
                    FormatFS(vDateB, gCalendar) & "-" & _
                    FormatFS(vDateE, gCalendar)
            .Paragraph = vStr
            frmPrint.AddFGLine(vStr)

            .FontSize = 9
            .FontBold = False

            ' Defines four column widths with alignment markers; cells are split by "#" and rows
            ' end with ";", matching TableSep.
            vColFmt = "<800#>1000#^600#>760;"
            vColHead = _T("時段#營收額#客數#客單價;", "")
            vDate = vDateB
            ' Prints one block per date, with both end dates included.
            Do While vDate <= vDateE
                .Paragraph = ""
                frmPrint.AddFGLine("")
                vStr = _T("統計日期", "") & ":" & _
                        Format(vDate, gCalendar)
                .Paragraph = vStr
                frmPrint.AddFGLine(vStr)

                vSQL = "SELECT " & _
                        " RptTimeName," & _
                        " TimeB," & _
                        " TimeE," & _
                        " Remark"
                vSQL = vSQL & " From RPTTIMESET"
                vSQL = vSQL & _
                        "  ORDER BY ListNo"
                ' The slot list is queried again for each day, so each day's table starts at the
                ' first slot in ListNo order.
                rsTime = goFC.Execute(vSQL, )
                .AddTable(vColFmt, vColHead, "")
                frmPrint.AddFGLine(vColHead)

                vSumCust = 0
                vSumAmt = 0
                Do While Not rsTime.EOF
                    vTimeName = rsTime("RptTimeName") & ""
                    vTimeB = rsTime("TimeB") & ""
                    vTimeE = rsTime("TimeE") & ""
                    Call bmBK3.CalcTimeSales(vDate, vTimeB, vTimeE, _
                        vOut1, vOut2, vOut3, _
                        vOut4, vOut5, vOut6, vAmt, _
                        vCustCount, vOut7)
                    ' A slot with no customers shows an average of 0 instead of dividing by zero.
                    If vCustCount > 0 Then
                        vAvg = vAmt / vCustCount
                    Else
                        vAvg = 0
                    End If
                    vStr = ""
                    vStr = vStr & vTimeName & "#"
                    vStr = vStr & bmBase.FormatFS(vAmt, bmBase.gAmtFmt) & "#"
                    vStr = vStr & vCustCount & "#"
                    vStr = vStr & bmBase.FormatFS(vAvg, bmBase.gAmtFmt) & ";"
                    ' Each row goes both to the printer table and to the form's line list through
                    ' AddFGLine.
                    .AddTable(vColFmt, vColHead, vStr, "", "", True)
                    frmPrint.AddFGLine(vStr)
                    vSumAmt = vSumAmt + vAmt
                    vSumCust = vSumCust + vCustCount
                    rsTime.MoveNext()
                Loop
                vStr = ""
                vStr = vStr & _T("合計", "") & "#"
                vStr = vStr & bmBase.FormatFS(vSumAmt, bmBase.gAmtFmt) & "#"
                vStr = vStr & vSumCust & "#"
                If vSumCust > 0 Then
                    vAvg = vSumAmt / vSumCust
                Else
                    vAvg = 0
                End If
                vStr = vStr & bmBase.FormatFS(vAvg, bmBase.gAmtFmt) & ";"
                .AddTable(vColFmt, vColHead, vStr, "", "", True)
                frmPrint.AddFGLine(vStr)

                ' Adds vertical space before the next day's block.
                .CurrentY = .CurrentY + 150
                vDate = DateAdd("d", 1, vDate)
            Loop
            .EndDoc()
        End With
        frmPrint.Show()
ExitProc:
        On Error Resume Next
        ' 還原滑鼠
        Me.Cursor = Cursors.Default
        Exit Sub
ErrHand:
        ErrorProc("cmdPrintTM88_Click")
        GoTo ExitProc
    End Sub

End Class
