Public Class FitsRSTests
    Public Sub New()
        NewForm().Dispose()
    End Sub

    <Fact>
    Public Sub Navigation_Fields_AndNulls()
        Dim rs As FitsRS = goFC.Execute("SELECT RptTimeName, ListNo, Remark FROM RPTTIMESET ORDER BY ListNo")
        Assert.Equal(3, rs.FieldCount)
        Assert.Equal({FitsDataType.Text, FitsDataType.Numeric}, {rs.DataType(0), rs.DataType(1)})
        Assert.Equal({1, -1}, {rs.IndexOf("listno"), rs.IndexOf("TimeB")})
        Assert.Equal({"早餐", "1", ""}, {rs(0), rs("ListNo"), rs("Remark")})
        Assert.True(rs.MoveLast())
        Assert.Equal("晚餐", rs(0))
        Assert.False(rs.MoveNext())
        Assert.True(rs.EOF)
        Assert.True(rs.MovePrevious())
        Assert.Equal("晚餐", rs(0))
        Assert.True(rs.MoveFirst())
        Assert.False(rs.MovePrevious())
        Assert.False(rs.IsNull)
        rs = goFC.Execute("SELECT * FROM RPTTIMESET WHERE ListNo = @p0", {9})
        Assert.True(rs.EOF And rs.IsNull)
    End Sub

    <Fact>
    Public Sub WriteToFile_QuotesSeparatesAppendsAndEncodes()
        Dim rs As FitsRS = goFC.Execute("SELECT 'a""b' AS F1, 2 AS F2")
        Dim lsFile As String = IO.Path.GetTempFileName()
        Assert.Equal("""a""""b"",""2""", rs.WriteToLine())
        Assert.True(rs.WriteToCSV(lsFile))
        Assert.True(rs.WriteToFile(lsFile, "T1", True, False, ";"))
        Assert.Equal({"""a""""b"",""2""", "T1;a""b;2"}, IO.File.ReadAllLines(lsFile))
        Assert.True(rs.WriteToFile(lsFile, System.Text.Encoding.Unicode, "", False, False, vbTab))
        Assert.Equal({&HFF, &HFE, AscW("a"), 0}, IO.File.ReadAllBytes(lsFile).Take(4).Select(Function(b) CInt(b)))
        Assert.False(rs.WriteToFile(IO.Path.Combine(lsFile, "no", "dir.txt")))
        Assert.Contains("WriteToFile", ErrFile())
    End Sub
End Class
