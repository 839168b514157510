' Stand-in for the VSPrinter 8 ActiveX renderer, which no registry serves and which is not
' rebuilt: a list that keeps the document as text lines, one paragraph or table row a line (cells
' split by a tab), and shows them. It prints nothing.
Namespace VSPrinter8Lib
    Public Enum OrientationSettings
        orPortrait
        orLandscape
    End Enum

    Public Enum TextAlignSettings
        taCenterBottom
    End Enum

    Public Class VSPrinter
        Inherits ListBox

        Public Property TableSep As String = "|;"
        Public Property CurrentY As Integer
        Public Property MarginBottom As Integer = 1440
        Public Property Orientation As OrientationSettings
        Public Property TextAlign As TextAlignSettings
        Public Property Device As String = ""
        Public Property LineSpacing As Integer = 100
        Public Property SpaceBefore As Integer
        Public Property FontSize As Single = 10
        Public Property FontBold As Boolean

        ' A4 in twips, the long side up unless landscape.
        Public ReadOnly Property PageHeight As Integer
            Get
                If Orientation = OrientationSettings.orLandscape Then Return 11906
                Return 16838
            End Get
        End Property

        Public WriteOnly Property Paragraph As String
            Set(ByVal value As String)
                AddLine(value)
            End Set
        End Property

        Public Sub StartDoc()
            Items.Clear()
            CurrentY = 0
        End Sub

        Public Sub EndDoc()
        End Sub

        Public Sub NewPage()
            AddLine(New String("-"c, 40))
            CurrentY = 0
        End Sub

        ' Header and body hold rows ended by TableSep's second character, cells split by its first.
        Public Sub AddTable(ByVal psFormat As String, ByVal psHeader As String, ByVal psBody As String, _
                Optional ByVal pvHdrColor As Object = Nothing, Optional ByVal pvBodyColor As Object = Nothing, _
                Optional ByVal pbNoHeader As Boolean = False)
            If Not pbNoHeader Then AddRows(psHeader)
            AddRows(psBody)
        End Sub

        Private Sub AddRows(ByVal psRows As String)
            For Each lsRow As String In psRows.Split(New Char() {TableSep(1)}, StringSplitOptions.RemoveEmptyEntries)
                AddLine(lsRow.Replace(TableSep(0), ControlChars.Tab))
            Next
        End Sub

        Private Sub AddLine(ByVal psText As String)
            Items.Add(psText)
            CurrentY += CInt(FontSize * 20 * LineSpacing / 100)
        End Sub
    End Class
End Namespace
