' Builds a form for time-slot sales analysis. The constructor calls initForm, which fills the date
' boxes, loads the time-slot list from RPTTIMESET into grids fg0 and fg6, and builds the header
' rows of the daily comparison grids fgDayRpt and fgDayRpt2. cmdPrint_Click reads the slot rows
' that initForm loaded into fg0. It prints one Monday-to-Sunday block per week between the chosen
' dates through a frmPrint preview, and gets the figures for each line from MakeTimeRptStr.
' Double-clicking the date or mode label opens the log or error file, and writeFG adds timestamped
' rows to fgList and the log.
Imports ADODB

Partial Public Class fmAP302
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown in lblMsg and written to the log when initForm runs.
    ''' </summary>
    Private msVER_ID As String = "U.240718"
    ' L.220426 初版

    ''' <summary>
    ''' 初始化FORM
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initForm()
        On Error GoTo ErrHand
        Dim oTooltip As ToolTip
        Dim ldDate1, ldDate2 As Date
        Dim strDateS, strDateE As String
        Dim strCaption As String = ""

        ' The sizer stays disabled while the grids are rebuilt, and the normal path turns it back
        ' on at the end.
        C1SizerLight1.Enabled = False
        Cursor = Cursors.WaitCursor : DoEvents()

        oTooltip = New ToolTip
        oTooltip.SetToolTip(lblProgID, App.UpdateDate)
        initCaption(Me, False)
        lblDate.Text = Format(Now, gCalendar) : lblMode.Text = gUserID
        lblMsg.Text = msVER_ID

        WriteLog(lblProgID.Text & ": " & msVER_ID)

        Me.Text = ""
        Timer1.Interval = 1000 : Timer1.Enabled = False

        ' The print range defaults to the first day of the current month (txtDateB) through today
        ' (txtDateE). For example, on the 18th it runs from the 1st to the 18th.
        ldDate2 = DateSerial(Year(Now()), Month(Now), 1)
        strDateS = Format(ldDate2, gCalendar)
        txtDateB.Text = strDateS
        strDateE = Format(Today, gCalendar)
        txtDateE.Text = strDateE

        ' txtDate defaults to yesterday by the system clock, while the fgDayRpt captions below
        ' count from gOPDate.
        ldDate1 = DateAdd(DateInterval.Day, -1, Date.Now)
        strDateS = Format(ldDate1, gCalendar)
        txtDate.Text = strDateS

        ' cmdPrint_Click reads fg0 by column index (0 name, 1 TimeB, 2 TimeE), so this column
        ' order must stay. ListNo sets the slot order.
        GridFunc.FGSetHeader(fg0, _T("時段名稱|開始時間|結束時間|備 註", ""))
        vSQL = "SELECT "
        vSQL += " RptTimeName, TimeB, TimeE"
        vSQL += " , Remark "
        vSQL += " From RPTTIMESET"
        vSQL += " ORDER BY ListNo"
        GridFunc.FGLoad(fg0, vSQL)
        fg0.AutoSize(0, fg0.Cols - 1)

        GridFunc.FGSetHeader(fgDayRpt, _T(".                   .|今 天|昨 天|前 天|上週同日|前週同日|開始時間|結束時間", ""))
        vSQL = "SELECT "
        ' F2 to F6 are blank placeholders for the five day columns, which leaves TimeB and TimeE
        ' in columns 6 and 7.
        vSQL += " RptTimeName  as F1 , '' as F2 , '' as F3, '' as F4, '' as F5, '' as F6, TimeB, TimeE "
        vSQL += " From RPTTIMESET"
        vSQL += " ORDER BY ListNo"
        GridFunc.FGLoad(fgDayRpt, vSQL)
        fgDayRpt.ColWidth(0) = 100

        '初始化
        fgDayRpt2.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeFree
        ' Eleven columns: the slot column plus a pair for each of five days. Each day label is
        ' repeated so that MergeRow(0) merges the pair into one heading.
        GridFunc.FGSetHeader(fgDayRpt2, _T("|今 天|今 天|昨 天|昨 天|前 天|前 天|上 週|上 週|前 週|前 週", ""))
        fgDayRpt2.MergeRow(0) = True

        fgDayRpt.AutoSize(0, 1)
        fgDayRpt.ColWidth(1) = 90
        fgDayRpt.ColWidth(2) = 90
        fgDayRpt.ColWidth(3) = 90
        fgDayRpt.ColWidth(4) = 90
        fgDayRpt.ColWidth(5) = 90
        fgDayRpt.ColWidth(6) = 90
        fgDayRpt.ColWidth(7) = 90

        Dim ldDat1, ldDat2 As Date
        ldDat1 = CVDate(gOPDate)
        strCaption = _T("時段", "")
        ' Captions count back from gOPDate: the same day, 1 day and 2 days before (with weekday),
        ' then 7 and 14 days before (date only). This order matches the columns in the header.
        strCaption = strCaption & vbTab & FormatFS(ldDat1, "MM-dd") & "(" & CWeekDay(ldDat1) & ")"

        ldDat2 = DateAdd(DateInterval.Day, -1, ldDat1)
        strCaption = strCaption & vbTab & FormatFS(ldDat2, "MM-dd") & "(" & CWeekDay(ldDat2) & ")"
        ldDat2 = DateAdd(DateInterval.Day, -2, ldDat1)
        strCaption = strCaption & vbTab & FormatFS(ldDat2, "MM-dd") & "(" & CWeekDay(ldDat2) & ")"

        ldDat2 = DateAdd(DateInterval.Day, -7, ldDat1)
        strCaption = strCaption & vbTab & FormatFS(ldDat2, "MM-dd")
        ldDat2 = DateAdd(DateInterval.Day, -14, ldDat1)
        strCaption = strCaption & vbTab & FormatFS(ldDat2, "MM-dd")
        ' Inserted at row 1, so the slot rows loaded from RPTTIMESET now start at row 2.
        fgDayRpt.AddItem(strCaption, 1)
        '=============================================================================================================
        'fgDayRpt2 S
        '=============================================================================================================

        strCaption = "" & vbTab & FormatFS(ldDat1, "MM-dd") & "(" & CWeekDay(ldDat1) & ")"

        ' The first cell is empty for the slot column, and each date is added twice so that
        ' MergeRow(1) merges it over its count and price pair.
        strCaption = strCaption & vbTab & FormatFS(ldDat1, "MM-dd") & "(" & CWeekDay(ldDat1) & ")"

        ldDat2 = DateAdd(DateInterval.Day, -1, ldDat1)
        strCaption = strCaption & vbTab & FormatFS(ldDat2, "MM-dd") & "(" & CWeekDay(ldDat2) & ")"
        strCaption = strCaption & vbTab & FormatFS(ldDat2, "MM-dd") & "(" & CWeekDay(ldDat2) & ")"
        ldDat2 = DateAdd(DateInterval.Day, -2, ldDat1)
        strCaption = strCaption & vbTab & FormatFS(ldDat2, "MM-dd") & "(" & CWeekDay(ldDat2) & ")"
        strCaption = strCaption & vbTab & FormatFS(ldDat2, "MM-dd") & "(" & CWeekDay(ldDat2) & ")"

        ldDat2 = DateAdd(DateInterval.Day, -7, ldDat1)
        strCaption = strCaption & vbTab & FormatFS(ldDat2, "MM-dd")
        strCaption = strCaption & vbTab & FormatFS(ldDat2, "MM-dd")

        ldDat2 = DateAdd(DateInterval.Day, -14, ldDat1)
        strCaption = strCaption & vbTab & FormatFS(ldDat2, "MM-dd")
        strCaption = strCaption & vbTab & FormatFS(ldDat2, "MM-dd")

        '=============================================================================================================
        'fgDayRpt2 E
        '=============================================================================================================


        fgDayRpt2.AddItem(strCaption, 1)
        fgDayRpt2.MergeRow(1) = True


        strCaption = _T("時段", "")                '0
        strCaption = strCaption & vbTab & _T("客數", "")
        strCaption = strCaption & vbTab & _T("客單價", "")
        strCaption = strCaption & vbTab & _T("客數", "")
        strCaption = strCaption & vbTab & _T("客單價", "")
        strCaption = strCaption & vbTab & _T("客數", "")
        strCaption = strCaption & vbTab & _T("客單價", "")
        strCaption = strCaption & vbTab & _T("客數", "")
        strCaption = strCaption & vbTab & _T("客單價", "")
        strCaption = strCaption & vbTab & _T("客數", "")
        strCaption = strCaption & vbTab & _T("客單價", "")
        ' Row 2 labels each pair as count and unit price.
        fgDayRpt2.AddItem(strCaption, 2)

        Dim i As Integer
        For i = 1 To fgDayRpt2.Cols - 1
            fgDayRpt2.FixedAlignment(i) = 4
        Next
        ' Setting Rows equal to FixedRows drops every row below the three header rows, so only the
        ' slot names added next follow them.
        fgDayRpt2.FixedRows = 3
        fgDayRpt2.Rows = fgDayRpt2.FixedRows


        Dim vTime As String = ""
        ' Starts at 2 to skip fgDayRpt's header and the caption row inserted at row 1.
        For i = 2 To fgDayRpt.Rows - 1
            vTime = fgDayRpt(i, 0)
            fgDayRpt2.AddItem(vTime)
        Next

        fgDayRpt2.FrozenCols = 1
        fgDayRpt2.AutoSize(0, fgDayRpt2.Cols - 1)
        '=============================================================================================================
        'fgDayRpt2 E
        '=============================================================================================================


        fgDayRpt2.Top = fgDayRpt.Top
        ' fgDayRpt2 sits at the same Top as fgDayRpt, but only fgDayRpt is shown after startup.
        fgDayRpt2.Visible = False

        fgDayRpt.Visible = True

        '=============================================================================================================
        '依照時段查詢 S
        '=============================================================================================================
        GridFunc.FGSetHeader(fg6, _T("時段名稱|開始時間|結束時間|備 註", ""))
        ' fg6 gets the same slot list, and the two tab pages at index 2 and 3 are hidden.
        vSQL = "SELECT "
        vSQL += " RptTimeName, TimeB, TimeE"
        vSQL += " , Remark "
        vSQL += " From RPTTIMESET"
        vSQL += " ORDER BY ListNo"
        GridFunc.FGLoad(fg6, vSQL)
        fg6.AutoSize(0, fg6.Cols - 1)
        TabPage.TabPages.Item(2).TabVisible = False
        TabPage.TabPages.Item(3).TabVisible = False
        '=============================================================================================================
        '依照時段查詢 E
        '=============================================================================================================



        Cursor = Cursors.Default : DoEvents()
        C1SizerLight1.Enabled = True
        chkCalcSum.Visible = False

ExitSub:
        On Error Resume Next
        Exit Sub
ErrHand:
        ErrorProc("initForm") : Resume ExitSub
        Resume Next
    End Sub

    Private Sub lblDate_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDate.DoubleClick
        On Error GoTo ErrHand
        Dim strMsg As String = ""

        ' Opens the log file if it exists; otherwise shows the missing path in lblMsg.
        If FileExists(gLOGFile) = True Then
            OpenTxtFile(gLOGFile)
        Else
            strMsg = _T("沒找到檔案:", "") & gLOGFile : DisplblMsg(lblMsg, strMsg, 0)
        End If

ExitSub:
        On Error Resume Next
        Exit Sub
ErrHand:
        ErrorProc("lblDate_DoubleClick") : Resume ExitSub
        Resume Next
    End Sub

    Private Sub lblMode_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMode.DoubleClick
        On Error GoTo ErrHand
        Dim strMsg As String = ""

        ' Same as the date label, but for the error file.
        If FileExists(gERRFile) = True Then
            OpenTxtFile(gERRFile)
        Else
            strMsg = _T("沒找到檔案:", "") & gERRFile : DisplblMsg(lblMsg, strMsg, 0)
        End If

ExitSub:
        On Error Resume Next
        Exit Sub
ErrHand:
        ErrorProc("lblMode_DoubleClick") : Resume ExitSub
        Resume Next
    End Sub

    Private Sub writeFG(ByVal psType As String, ByVal psMessage As String)
        On Error GoTo ErrHand
        Dim strTmp As String = ""

        ' The pair "-", "-" acts as a clear command: it cuts fgList back to its header row, with
        ' no row added and nothing logged.
        If psType = "-" And psMessage = "-" Then
            fgList.Rows = 1
            Exit Sub
        End If

        ' Row layout is timestamp, type, message, with tabs splitting the cells.
        strTmp = Format(Now, "yyyy-MM-dd HH:mm:ss") & vbTab & psType & vbTab & psMessage
        fgList.AddItem(strTmp)
        WriteLog(psType & ":" & psMessage)

ExitSub:
        On Error Resume Next
        Exit Sub
ErrHand:
        ErrorProc("writeFG") : Resume ExitSub
        Resume Next
    End Sub


    ''' <summary>
    ''' End stops the whole process at once, without the usual form closing sequence.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        End
    End Sub

    Private Sub fmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' When running, the tick replaces the user ID in lblMode with the clock each second.
        ' initForm leaves Timer1 disabled.
        Dim vTime As String = Format(Now, "HH:mm:ss")
        lblMode.Text = vTime
    End Sub

    Private Sub cmdViewLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo ErrHand
        Dim vTest As String = System.Windows.Forms.Application.StartupPath

ExitSub:
        On Error Resume Next
        Exit Sub
ErrHand:
        ErrorProc("cmdViewLog_Click") : Resume ExitSub
        Resume Next
    End Sub

    Private Sub lblProgID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProgID.Click
        On Error GoTo ErrHand
        Dim loInfo As System.IO.FileInfo
        Dim vPath As String = System.Windows.Forms.Application.StartupPath
        ' Reads the creation time of the running assembly file and shows it as the lblProgID
        ' tooltip.
        Dim vFileName As String = System.IO.Path.GetFileName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        loInfo = My.Computer.FileSystem.GetFileInfo(vPath & "\" & vFileName)
        Dim v As Object = loInfo.CreationTime
        ' One tooltip for every click, released with the form.
        Static oTooltip As ToolTip

        ' Created on the first click only; later clicks just update its text.
        If oTooltip Is Nothing Then oTooltip = New ToolTip(components)
        oTooltip.SetToolTip(lblProgID, v)

ExitSub:
        On Error Resume Next
        Exit Sub
ErrHand:
        ErrorProc("lblProgID_Click") : Resume ExitSub
        Resume Next
    End Sub

    Private Sub cmdExec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdViewLog_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' initForm must run after InitializeComponent, because it uses the grids, labels and timer
    ''' that call creates.
    ''' </summary>
    Sub New()

        ' 此為設計工具所需的呼叫。
        InitializeComponent()

        ' 在 InitializeComponent() 呼叫之後加入任何初始設定。
        initForm()

    End Sub


    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim lodDate, lodDate2 As Object
        Dim vDay As Integer
        Dim lsUNDER As String : Dim vNextDate As Object
        Dim vstr1, vstr2, vstr3 As Object
        Dim vHeader, vTableHeader, vLine As String
        Dim ll_range1, ll_range2, ll_current, ll_i As Object
        On Error GoTo ErrHand
        Dim aDateE As Date, aDateS As Date
        Dim lsStr As String = ""



        ' CVDate raises an error on text that is not a date, which sends control to ErrHand.
        aDateS = CVDate(txtDateB.Text)
        aDateE = CVDate(txtDateE.Text)

        ' An end date before the start date stops the print with a message and opens no preview.
        If aDateE < aDateS Then
            lsStr = _T("結束日期比開始日期大, 請檢查", "")
            DisplblMsg(lblMsg, lsStr, 0)
            GoTo ExitSub
        End If
        lsStr = _T("資料準備中, 請稍候..", "")
        DisplblMsg(lblMsg, lsStr, 0)
        Cursor = Cursors.WaitCursor

        Dim frmPrintForm As New frmPrint

        Call frmPrintForm.ResetPage(16)
        If chkNetSales.Checked = True Then
            frmPrintForm.fvHeader = _T("時段分析表", "") & _T(" (營業淨額)", "") _
                                   & FormatFS(aDateS, "yyyyMMdd") & "-" & FormatFS(aDateE, "yyyyMMdd")
        Else
            frmPrintForm.fvHeader = _T("時段分析表", "") _
                                   & FormatFS(aDateS, "yyyyMMdd") & "-" & FormatFS(aDateE, "yyyyMMdd")
        End If
        frmPrintForm.fvProgID = "BK0302"
        Call frmPrintForm.AddFGLine(frmPrintForm.fvHeader)

        frmPrintForm.vsp.Orientation = VSPrinter8Lib.OrientationSettings.orLandscape
        ' For VSPrinter tables, '#' splits columns and ';' ends a row in the strings passed to
        ' AddTable.
        frmPrintForm.vsp.TableSep = "#;"
        Call frmPrintForm.vsp.StartDoc()
        frmPrintForm.vsp.TextAlign = 7

        ' ldwsDayS carries the start date of each block across the GoTo passes.
        Dim ldwsDayS As Object = aDateS
        Dim aWeekDay As Object
        Dim strChkName As Object
        ' The count column is labelled as an order count or a customer count, depending on
        ' chkCountCheck.
        If chkCountCheck.Checked = True Then
            strChkName = _T("單數", "")
        Else
            strChkName = _T("客數", "")
        End If

' Each pass prints one block for a Monday-to-Sunday week. On the first pass aDateS is the user's
' start date; after that it is the vNextDate value from the previous pass.
getNextDate:
        aDateS = CDate(ldwsDayS)
        aWeekDay = Weekday(aDateS, FirstDayOfWeek.Monday)
        ' With Monday as the first day, Weekday returns 1 to 7, so stepping back (value - 1) days
        ' gives that week's Monday. A Wednesday start gives 3, and lodDate is two days earlier.
        lodDate = DateAdd(DateInterval.Day, ((aWeekDay - 1) * (-1)), aDateS)

        frmPrintForm.vsp.CurrentY = frmPrintForm.vsp.CurrentY + 200
        ' Remembers where this block starts, so its printed height can be measured after it is
        ' drawn.
        ll_current = frmPrintForm.vsp.CurrentY

        ' Format codes: '^' centres, '>' right-aligns, and the numbers are widths in twips. 2400
        ' equals the 1000+1400 of the slot and time columns below, and 1750 equals each 700+1050
        ' count and amount pair.
        vHeader = "^2400#^1750#^1750#^1750#^1750#^1750#^1750#^1750;"
        vTableHeader = " #"
        lsUNDER = " ##"

        For vDay = 1 To 7
            lodDate2 = DateAdd(DateInterval.Day, vDay - 1, lodDate)
            vTableHeader = vTableHeader & _T("週", "") & ChineseNum(vDay) & "(" & FormatFS(lodDate2, "MM.DD") & ")#"
            ' In lsUNDER each day label is followed by two separators, so the text line passed to
            ' AddFGLine has one empty cell after each day, matching the pairs below.
            lsUNDER = lsUNDER & _T("週", "") & ChineseNum(vDay) & "(" & FormatFS(lodDate2, "MM.DD") & ")##"
        Next

        frmPrintForm.vsp.AddTable(vHeader, "", vTableHeader)
        Call frmPrintForm.AddFGLine(lsUNDER)

        vHeader = "^1000#^1400#^700#>1050#^700#>1050#^700#>1050#^700#>1050#^700#>1050#^700#>1050#^700#>1050;"
        vTableHeader = " "
        vTableHeader = vTableHeader & _T("時段", "") & "#"
        vTableHeader = vTableHeader & _T("時間", "") & "#"
        vTableHeader = vTableHeader & strChkName & "#"
        vTableHeader = vTableHeader & _T("營業額 ", "") & "#"
        vTableHeader = vTableHeader & strChkName & "#"
        vTableHeader = vTableHeader & _T("營業額 ", "") & "#"
        vTableHeader = vTableHeader & strChkName & "#"
        vTableHeader = vTableHeader & _T("營業額 ", "") & "#"
        vTableHeader = vTableHeader & strChkName & "#"
        vTableHeader = vTableHeader & _T("營業額 ", "") & "#"
        vTableHeader = vTableHeader & strChkName & "#"
        vTableHeader = vTableHeader & _T("營業額 ", "") & "#"
        vTableHeader = vTableHeader & strChkName & "#"
        vTableHeader = vTableHeader & _T("營業額 ", "") & "#"
        vTableHeader = vTableHeader & strChkName & "#"
        vTableHeader = vTableHeader & _T("營業額 ", "") & ";"

        Call frmPrintForm.vsp.AddTable(vHeader, "", vTableHeader)
        Call frmPrintForm.AddFGLine(vTableHeader)

        ' Row 0 is fg0's header. Each slot line is name, TimeB-TimeE, then the figures
        ' MakeTimeRptStr builds for this block's start date through the overall end date.
        For ll_i = 1 To fg0.Rows - 1
            vstr1 = fg0.Item(ll_i, 0)
            vstr2 = fg0.Item(ll_i, 1)
            vstr3 = fg0.Item(ll_i, 2)

            vLine = " "
            vLine = vLine & vstr1 & "#"
            vLine = vLine & vstr2 & "-" & vstr3 & "#"
            vLine = vLine & MakeTimeRptStr(aDateS, aDateE, vstr2, vstr3, vNextDate)

            frmPrintForm.vsp.AddTable(vHeader, "", vLine)
            Call frmPrintForm.AddFGLine(vLine)
        Next

        vstr1 = _T("合計", "")
        ' The total row spans from the first slot's start to the last slot's end, which depends on
        ' the ListNo order. fg0 needs at least one slot row, or this read raises an error and goes
        ' to ErrHand.
        vstr2 = fg0.Item(1, 1)
        vstr3 = fg0.Item(fg0.Rows - 1, 2)

        vLine = " "
        vLine = vLine & vstr1 & "#"
        vLine = vLine & vstr2 & "-" & vstr3 & "#"
        vLine = vLine & MakeTimeRptStr(aDateS, aDateE, vstr2, vstr3, vNextDate)

        frmPrintForm.vsp.AddTable(vHeader, "", vLine)
        Call frmPrintForm.AddFGLine(vLine)

        ll_range1 = frmPrintForm.vsp.CurrentY
        ' ll_range2 is this block's printed height plus 500 twips. For example, a block from
        ' CurrentY 1000 to 4000 gives 3500.
        ll_range2 = ll_range1 - ll_current + 500


        ' MakeTimeRptStr sets vNextDate to the day after the week it filled. Blocks keep printing
        ' until it passes aDateE.
        ldwsDayS = vNextDate
        If ldwsDayS <= aDateE Then
            ' The next block goes on a new page if a block of the same height would not fit above
            ' the bottom margin; otherwise it follows after a 500-twip gap.
            If frmPrintForm.vsp.CurrentY > (frmPrintForm.vsp.PageHeight - frmPrintForm.vsp.MarginBottom - ll_range2) Then
                Call frmPrintForm.vsp.NewPage()
            Else
                frmPrintForm.vsp.CurrentY = frmPrintForm.vsp.CurrentY + 500
            End If
            GoTo getNextDate
        End If

        ' EndDoc closes the document before the modal preview opens, and the preview form is
        ' disposed when it closes.
        Call frmPrintForm.vsp.EndDoc()
        lblMsg.Text = ""


        Call frmPrintForm.ShowDialog()
        frmPrintForm.Dispose()
        Cursor = Cursors.Default

ExitSub:
        On Error Resume Next
        ' Also resets the cursor on the error path, which skips the reset above.
        Cursor = Cursors.Default
        Exit Sub
ErrHand:
        ErrorProc("cmdPrint_Click") : Resume ExitSub
        Resume Next
    End Sub

End Class
