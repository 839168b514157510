''' <summary>
''' 表格共用函式
''' </summary>
Public Module GridFunc
    ' One fixed row holding the "|"-separated captions, a column for each.
    Public Sub FGSetHeader(ByVal poGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal psHeader As String)
        Dim lsCaps() As String = Split(psHeader, "|")
        poGrid.Rows = 0
        poGrid.Cols = lsCaps.Length
        poGrid.AddItem(Join(lsCaps, vbTab))
        poGrid.FixedRows = 1
    End Sub

    ' One row a record of psSQL, under the fixed rows.
    Public Sub FGLoad(ByVal poGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal psSQL As String)
        Dim rs As FitsRS = goFC.Execute(psSQL)
        poGrid.Rows = poGrid.FixedRows
        Do While Not rs.EOF
            poGrid.AddItem(rs.WriteToLine(False, vbTab))
            rs.MoveNext()
        Loop
    End Sub
End Module
