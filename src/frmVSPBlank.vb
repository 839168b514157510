''' <summary>
''' 預覽列印: vsp holds the printed document; the form's grid keeps the same lines, a cell a
''' "#"-separated part.
''' </summary>
Public Class frmVSPBlank
    Inherits System.Windows.Forms.Form

    Public fvHeader As String = ""
    Public fvProgID As String = ""
    Friend vsp As New VSPrinter8Lib.VSPrinter
    Friend fgPrint As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic

    Public Sub New()
        vsp.Dock = DockStyle.Fill
        fgPrint.Visible = False
        Controls.Add(vsp)
        Controls.Add(fgPrint)
        Size = New Size(900, 600)
    End Sub

    Private Sub frmVSPBlank_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = fvProgID & " " & fvHeader
    End Sub

    ' Empties the grid and gives it piCols columns, with psText as its first line.
    Public Sub ResetPage(ByVal piCols As Integer, Optional ByVal psText As String = "")
        fgPrint.Rows = 0
        fgPrint.FixedRows = 0
        fgPrint.Cols = piCols
        If psText <> "" Then AddFGLine(psText)
    End Sub

    Public Sub AddFGLine(ByVal psLine As String)
        fgPrint.AddItem(psLine.Replace("#", vbTab))
    End Sub

    Public Function IsPrinterInstalled(ByVal psName As String) As Boolean
        For Each lsName As String In Drawing.Printing.PrinterSettings.InstalledPrinters
            If lsName = psName Then Return True
        Next
        Return False
    End Function
End Class
