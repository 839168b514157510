''' <summary>
''' 營業統計
''' </summary>
Public Module bmBK3
    ''' <summary>
    ''' Sums the checks of business date pvDate (a Date, or text in gCalendar) whose time is in
    ''' [pvTimeB, pvTimeE): pvOut1 gross sales, pvAmt net sales, pvCustCount and pvOut7 guests.
    ''' pvOut2 to pvOut6 are 0.
    ''' </summary>
    Public Sub CalcTimeSales(ByVal pvDate As Object, ByVal pvTimeB As Object, ByVal pvTimeE As Object, _
            ByRef pvOut1 As Object, ByRef pvOut2 As Object, ByRef pvOut3 As Object, _
            ByRef pvOut4 As Object, ByRef pvOut5 As Object, ByRef pvOut6 As Object, _
            ByRef pvAmt As Object, ByRef pvCustCount As Object, ByRef pvOut7 As Object)
        On Error GoTo ErrHand
        Dim rs As FitsRS
        Dim ldDate As Date

        pvOut1 = 0 : pvOut2 = 0 : pvOut3 = 0 : pvOut4 = 0 : pvOut5 = 0 : pvOut6 = 0
        pvAmt = 0 : pvCustCount = 0 : pvOut7 = 0
        If TypeOf pvDate Is Date Then
            ldDate = pvDate
        Else
            ldDate = Date.ParseExact(pvDate, gCalendar, Globalization.CultureInfo.InvariantCulture)
        End If

        vSQL = "SELECT COALESCE(SUM(SaleAmt), 0), COALESCE(SUM(NetAmt), 0), COALESCE(SUM(CustCount), 0)"
        vSQL += " FROM SALECHECK"
        vSQL += " WHERE OpDate = @p0 AND CheckTime >= @p1 AND CheckTime < @p2"
        rs = goFC.Execute(vSQL, New Object() {Format(ldDate, "yyyy-MM-dd"), pvTimeB, pvTimeE})
        pvOut1 = CDec(rs(0))
        pvAmt = CDec(rs(1))
        pvCustCount = CLng(rs(2))
        pvOut7 = pvCustCount

ExitSub:
        On Error Resume Next
        Exit Sub
ErrHand:
        ErrorProc("CalcTimeSales") : Resume ExitSub
        Resume Next
    End Sub
End Module
