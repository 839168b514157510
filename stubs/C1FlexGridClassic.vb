' Stand-in for ComponentOne's C1FlexGridClassic, which no registry serves: a grid that keeps its
' cells and paints them, with only the members AP302 calls.
Namespace C1.Win.C1FlexGrid
    Public Enum VisualStyle
        Office2010Blue
    End Enum
End Namespace

Namespace C1.Win.C1FlexGrid.Classic
    Public Enum SelModeSettings
        flexSelectionByRow
    End Enum

    Public Enum MergeSettings
        flexMergeFree
    End Enum

    Public Class C1FlexGridClassic
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private mCells As New List(Of Object())
        Private mCols As Integer = 10
        Private mWidths As New Dictionary(Of Integer, Integer)

        Public Property FixedRows As Integer = 1
        Public Property FixedCols As Integer = 1
        Public Property FrozenCols As Integer
        Public Property MergeCells As MergeSettings
        ' Merging and alignment only change the look: the stand-in takes them and draws plain cells.
        Public WriteOnly Property MergeRow(ByVal piRow As Integer) As Boolean
            Set(ByVal value As Boolean)
            End Set
        End Property
        Public WriteOnly Property FixedAlignment(ByVal piCol As Integer) As Integer
            Set(ByVal value As Integer)
            End Set
        End Property
        Public Property ColumnInfo As String
        Public Property ExtendLastCol As Boolean
        Public Property GridColorFixed As Color
        Public Property NodeClosedPicture As Image
        Public Property NodeOpenPicture As Image
        Public Property OutlineCol As Integer
        Public Property RowHeightMin As Integer = 20
        Public Property ScrollBars As ScrollBars
        Public Property SelectionMode As SelModeSettings
        Public Property StyleInfo As String
        Public Property TreeColor As Color
        Public Property VisualStyle As C1.Win.C1FlexGrid.VisualStyle

        Public Sub New()
            Rows = 1
        End Sub

        Public Property Rows As Integer
            Get
                Return mCells.Count
            End Get
            Set(ByVal value As Integer)
                Do While mCells.Count > value
                    mCells.RemoveAt(mCells.Count - 1)
                Loop
                Do While mCells.Count < value
                    mCells.Add(New Object(mCols - 1) {})
                Loop
                Invalidate()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return mCols
            End Get
            Set(ByVal value As Integer)
                mCols = value
                For i As Integer = 0 To mCells.Count - 1
                    ReDim Preserve mCells(i)(value - 1)
                Next
                Invalidate()
            End Set
        End Property

        Default Public Property Item(ByVal piRow As Integer, ByVal piCol As Integer) As Object
            Get
                Return mCells(piRow)(piCol)
            End Get
            Set(ByVal value As Object)
                mCells(piRow)(piCol) = value
                Invalidate()
            End Set
        End Property

        Public Property ColWidth(ByVal piCol As Integer) As Integer
            Get
                If mWidths.ContainsKey(piCol) Then Return mWidths(piCol)
                Return 80
            End Get
            Set(ByVal value As Integer)
                mWidths(piCol) = value
                Invalidate()
            End Set
        End Property

        ' Inserts a row whose cells are the tab-separated parts of psText, at the end or at piIndex.
        Public Sub AddItem(ByVal psText As String, Optional ByVal piIndex As Integer = -1)
            Dim lvRow(mCols - 1) As Object
            Dim lsParts() As String = psText.Split(ControlChars.Tab)
            For i As Integer = 0 To Math.Min(lsParts.Length, mCols) - 1
                lvRow(i) = lsParts(i)
            Next
            If piIndex < 0 Then piIndex = mCells.Count
            mCells.Insert(piIndex, lvRow)
            Invalidate()
        End Sub

        ' Widens the columns from piCol1 to piCol2 to fit their longest text.
        Public Shadows Sub AutoSize(ByVal piCol1 As Integer, ByVal piCol2 As Integer)
            For c As Integer = piCol1 To piCol2
                Dim llWidth As Integer = 20
                For Each lvRow As Object() In mCells
                    llWidth = Math.Max(llWidth, TextRenderer.MeasureText(lvRow(c) & "", Font).Width + 8)
                Next
                ColWidth(c) = llWidth
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim y As Integer = 0
            For r As Integer = 0 To mCells.Count - 1
                Dim x As Integer = 0
                For c As Integer = 0 To mCols - 1
                    Dim loRect As New Rectangle(x, y, ColWidth(c), RowHeightMin)
                    If r < FixedRows Or c < FixedCols Then e.Graphics.FillRectangle(SystemBrushes.Control, loRect)
                    e.Graphics.DrawRectangle(SystemPens.ControlDark, loRect)
                    TextRenderer.DrawText(e.Graphics, mCells(r)(c) & "", Font, loRect, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                    x += ColWidth(c)
                Next
                y += RowHeightMin
            Next
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
